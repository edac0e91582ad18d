Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class that wraps the RequisicaoFundosLOG table.
	''' </summary>
	<Serializable()> _
	Public Class RequisicaoFundosLOG
		Inherits ActiveRecord(Of RequisicaoFundosLOG)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema must exist before SetDefaults, which reads column definitions. MarkNew comes
		''' last, so Save issues an INSERT.
		''' </summary>
		Public Sub New()
		  ' SetSQLProps is Shared and does real work only once. The first object built, or the
		  ' first read of Schema, pays for building the table schema, and later constructions
		  ' return from it at once.
		  SetSQLProps
		  ' InitSetDefaults is a private wrapper around SetDefaults. The two loading constructors
		  ' call it as well, so every constructor that applies code-side defaults goes through
		  ' this one method.
		  InitSetDefaults
		  ' After MarkNew the object reports IsNew as True. Insert depends on that state for its
		  ' INSERT. Update builds its object here too, then sets IsNew to False before calling
		  ' Save.
		  MarkNew
		End Sub
		
		''' <summary>
		''' With False, no defaults are applied and every column starts unset. With True,
		''' ForceDefaults takes the values from the database defaults instead of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' Unlike the parameterless constructor, this path never calls InitSetDefaults,
			' whichever Boolean is passed.
			SetSQLProps
			If useDatabaseDefaults Then
				' ForceDefaults is inherited from the SubSonic ActiveRecord base class, and this
				' constructor is the only place it is called.
				ForceDefaults
			End If
			' MarkNew runs after both branches of the If, so an object from this constructor saves
			' as an INSERT, exactly like one from New().
			MarkNew
		End Sub
				
		''' <summary>
		''' This is Private, so only the constructors of this class trigger SetDefaults. Each of
		''' them calls it after SetSQLProps, which means the schema already exists when defaults are
		''' read.
		''' </summary>
		Private Sub InitSetDefaults()
			' SetDefaults is inherited from the ActiveRecord base class, and this wrapper adds
			' nothing to it.
			SetDefaults
		End Sub
		
		''' <summary>
		''' This constructor is not marked new: after LoadByKey, Save updates the loaded row.
		''' SetDefaults runs before the load, so columns the load fills replace the defaults.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			' The schema must be registered before LoadByKey runs, so the load can tell which
			' column is the key. GetTableSchema marks PK_RequisicaoFundosLOG as that key.
			SetSQLProps
			' Defaults are applied first so that any column the load does not fill still carries
			' its default value.
			InitSetDefaults
			' keyID is typed Object, so any value can be passed here. The key column it is matched
			' against is declared Int32 in GetTableSchema.
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' This loads by an arbitrary column and value. When more than one row matches, only one is
		''' kept in this object, so use a unique column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' The schema is built first for the same reason as in the keyed constructor: the load
			' needs the column definitions.
			SetSQLProps
			InitSetDefaults
			' Passing the strings held in the Columns structure, such as Columns.Fk_Escola (which
			' holds "FK_Escola"), keeps columnName identical to the ColumnName values registered
			' in GetTableSchema.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' This exists so constructors share one entry point that guarantees the schema is built
		''' before any column access.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' This is Shared and Protected, so the Shared members and derived classes can reach it
			' without an instance. The guard against building twice lives in GetTableSchema, not
			' here.
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	''' <summary>
	''' Schema returns BaseSchema, the single shared table object stored by GetTableSchema. Every
	''' instance, CreateQuery and all the typed Column properties therefore read the same column
	''' collection.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			' Shared members such as CreateQuery and the typed columns can run before any instance
			' exists. This builds the schema on first use so they never see Nothing.
			If BaseSchema Is Nothing Then
				' SetSQLProps leads to GetTableSchema, which assigns BaseSchema just before it
				' registers the schema with the provider.
				SetSQLProps
			End If
			' All typed Column properties and CreateQuery reach the schema through this return,
			' whether or not the build happened on this call.
			Return BaseSchema
		End Get
	End Property
	
		''' <summary>
		''' This is Private and Shared and is reached only through SetSQLProps. Constructors, the
		''' Schema property and CreateQuery therefore share one build path and one
		''' IsSchemaInitialized check.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			' The schema is built once per provider registration. Every constructor and the Schema
			' property call this, and later calls return here without rebuilding.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("RequisicaoFundosLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				' The order of the Columns.Add calls below fixes the positions read by the typed
				' column accessors at the end of the class. Append new columns at the end to keep
				' the existing indexes valid.
				schema.Columns = New TableSchema.TableColumnCollection()
				' SchemaName is fixed to "dbo", so the table is addressed within that database
				' schema and not within the connecting user's default schema.
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_RequisicaoFundosLOG As New TableSchema.TableColumn(schema)
				' The database name keeps the upper-case "PK_" prefix; the property is spelled
				' Pk_RequisicaoFundosLOG. Only this name reaches SQL.
				colvarPk_RequisicaoFundosLOG.ColumnName = "PK_RequisicaoFundosLOG"
				' The key is Int32. Its property, Pk_RequisicaoFundosLOG, reads it as a plain
				' Integer with no HasValue companion, because this column is the one declared
				' non-nullable.
				colvarPk_RequisicaoFundosLOG.DataType = DbType.Int32
				' MaxLength is 0 for every Int32, Double and DateTime column in this schema. Only
				' the AnsiString columns carry a length, either 255 or 50.
				colvarPk_RequisicaoFundosLOG.MaxLength = 0
				' This is auto-increment and the only non-nullable column. Inserts leave it out,
				' and the database assigns the value.
				colvarPk_RequisicaoFundosLOG.AutoIncrement = true
				colvarPk_RequisicaoFundosLOG.IsNullable = false
				' IsPrimaryKey makes this the column that New(keyID) loads by, and the column the
				' UPDATE issued from Update is keyed on.
				colvarPk_RequisicaoFundosLOG.IsPrimaryKey = true
				colvarPk_RequisicaoFundosLOG.IsForeignKey = false
				colvarPk_RequisicaoFundosLOG.IsReadOnly = false
				' Every column block in this method follows the same steps: construct with the
				' parent schema, set name, type, length and flags, then call Add. A block that
				' skips Add would leave its column unregistered.
				schema.Columns.Add(colvarPk_RequisicaoFundosLOG)
				
				Dim colvarTipoLog As New TableSchema.TableColumn(schema)
				' AnsiString maps to a non-Unicode string column of at most 255 characters, so
				' characters outside the database code page may not round-trip.
				colvarTipoLog.ColumnName = "TipoLog"
				colvarTipoLog.DataType = DbType.AnsiString
				' The limit of 255 exists only in the schema. The TipoLog property stores the
				' caller's string without trimming it or checking its length.
				colvarTipoLog.MaxLength = 255
				colvarTipoLog.AutoIncrement = false
				colvarTipoLog.IsNullable = true
				colvarTipoLog.IsPrimaryKey = false
				colvarTipoLog.IsForeignKey = false
				colvarTipoLog.IsReadOnly = false
				' TipoLog is the second Add, so TipoLogColumn reads it at index 1.
				schema.Columns.Add(colvarTipoLog)
				
				' None of the FK_ columns is flagged as a foreign key in this schema. They are
				' plain nullable integers here, with no relation declared.
				Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
				' The column name keeps the upper-case "FK_" prefix, and Columns.Fk_Escola holds
				' the same string, so property reads and writes reach this column.
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = false
				' Because this column is nullable, the Fk_Escola property has a companion,
				' Fk_EscolaHasValue, that reports and sets NULL.
				colvarFk_Escola.IsNullable = true
				colvarFk_Escola.IsPrimaryKey = false
				colvarFk_Escola.IsForeignKey = false
				colvarFk_Escola.IsReadOnly = false
				' Fk_EscolaColumn reads this column at index 2.
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarAno As New TableSchema.TableColumn(schema)
				colvarAno.ColumnName = "Ano"
				' Ano is a plain Int32 with no range in the schema. The Ano setter stores any
				' Integer, negatives and 0 included.
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = false
				colvarAno.IsNullable = true
				colvarAno.IsPrimaryKey = false
				colvarAno.IsForeignKey = false
				colvarAno.IsReadOnly = false
				' Ano is at index 3 and Mes at index 4, matching AnoColumn and MesColumn.
				schema.Columns.Add(colvarAno)
				
				Dim colvarMes As New TableSchema.TableColumn(schema)
				' As with Ano, there is no bound on Mes: the setter writes 0, 13 or a negative
				' value unchanged.
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = false
				colvarMes.IsNullable = true
				colvarMes.IsPrimaryKey = false
				colvarMes.IsForeignKey = false
				colvarMes.IsReadOnly = false
				schema.Columns.Add(colvarMes)
				
				Dim colvarFonteFinanc As New TableSchema.TableColumn(schema)
				colvarFonteFinanc.ColumnName = "FonteFinanc"
				' FonteFinanc is Int32 and nullable, and nothing in this schema ties it to another
				' table. It sits at index 5.
				colvarFonteFinanc.DataType = DbType.Int32
				colvarFonteFinanc.MaxLength = 0
				colvarFonteFinanc.AutoIncrement = false
				colvarFonteFinanc.IsNullable = true
				colvarFonteFinanc.IsPrimaryKey = false
				colvarFonteFinanc.IsForeignKey = false
				colvarFonteFinanc.IsReadOnly = false
				schema.Columns.Add(colvarFonteFinanc)
				
				Dim colvarFk_RequisicaoFundos As New TableSchema.TableColumn(schema)
				' FK_RequisicaoFundos is a nullable Int32 at index 6, read by
				' Fk_RequisicaoFundosColumn.
				colvarFk_RequisicaoFundos.ColumnName = "FK_RequisicaoFundos"
				colvarFk_RequisicaoFundos.DataType = DbType.Int32
				colvarFk_RequisicaoFundos.MaxLength = 0
				colvarFk_RequisicaoFundos.AutoIncrement = false
				colvarFk_RequisicaoFundos.IsNullable = true
				colvarFk_RequisicaoFundos.IsPrimaryKey = false
				colvarFk_RequisicaoFundos.IsForeignKey = false
				colvarFk_RequisicaoFundos.IsReadOnly = false
				schema.Columns.Add(colvarFk_RequisicaoFundos)
				
				Dim colvarNumeroRequisicaoInicial As New TableSchema.TableColumn(schema)
				' NumeroRequisicaoInicial (index 7) and NumeroRequisicao (index 8) are separate
				' nullable Int32 columns. Nothing in this class copies one into the other or
				' compares them.
				colvarNumeroRequisicaoInicial.ColumnName = "NumeroRequisicaoInicial"
				colvarNumeroRequisicaoInicial.DataType = DbType.Int32
				colvarNumeroRequisicaoInicial.MaxLength = 0
				colvarNumeroRequisicaoInicial.AutoIncrement = false
				colvarNumeroRequisicaoInicial.IsNullable = true
				colvarNumeroRequisicaoInicial.IsPrimaryKey = false
				colvarNumeroRequisicaoInicial.IsForeignKey = false
				colvarNumeroRequisicaoInicial.IsReadOnly = false
				schema.Columns.Add(colvarNumeroRequisicaoInicial)
				
				Dim colvarNumeroRequisicao As New TableSchema.TableColumn(schema)
				colvarNumeroRequisicao.ColumnName = "NumeroRequisicao"
				colvarNumeroRequisicao.DataType = DbType.Int32
				colvarNumeroRequisicao.MaxLength = 0
				colvarNumeroRequisicao.AutoIncrement = false
				colvarNumeroRequisicao.IsNullable = true
				colvarNumeroRequisicao.IsPrimaryKey = false
				colvarNumeroRequisicao.IsForeignKey = false
				colvarNumeroRequisicao.IsReadOnly = false
				schema.Columns.Add(colvarNumeroRequisicao)
				
				Dim colvarFk_Rubrica As New TableSchema.TableColumn(schema)
				' FK_Rubrica is the last integer column in the sequence, at index 9.
				colvarFk_Rubrica.ColumnName = "FK_Rubrica"
				colvarFk_Rubrica.DataType = DbType.Int32
				colvarFk_Rubrica.MaxLength = 0
				colvarFk_Rubrica.AutoIncrement = false
				colvarFk_Rubrica.IsNullable = true
				colvarFk_Rubrica.IsPrimaryKey = false
				colvarFk_Rubrica.IsForeignKey = false
				colvarFk_Rubrica.IsReadOnly = false
				schema.Columns.Add(colvarFk_Rubrica)
				
				Dim colvarDescricaoRubrica As New TableSchema.TableColumn(schema)
				colvarDescricaoRubrica.ColumnName = "DescricaoRubrica"
				' DescricaoRubrica is text with the same 255-character limit as TipoLog. It sits
				' at index 10, just before the first amount column.
				colvarDescricaoRubrica.DataType = DbType.AnsiString
				colvarDescricaoRubrica.MaxLength = 255
				colvarDescricaoRubrica.AutoIncrement = false
				colvarDescricaoRubrica.IsNullable = true
				colvarDescricaoRubrica.IsPrimaryKey = false
				colvarDescricaoRubrica.IsForeignKey = false
				colvarDescricaoRubrica.IsReadOnly = false
				schema.Columns.Add(colvarDescricaoRubrica)
				
				' Each Activ… pair holds an initial amount (…ValorInicial) and a current amount
				' (…Valor). The initial columns come first in column order, except for the 957 and
				' 519 pairs, which are appended after the audit fields.
				Dim colvarActiv190ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv190ValorInicial.ColumnName = "Activ190ValorInicial"
				' DbType.Double is an 8-byte binary floating-point type, and every Activ amount
				' column in this schema uses it.
				colvarActiv190ValorInicial.DataType = DbType.Double
				colvarActiv190ValorInicial.MaxLength = 0
				colvarActiv190ValorInicial.AutoIncrement = false
				colvarActiv190ValorInicial.IsNullable = true
				colvarActiv190ValorInicial.IsPrimaryKey = false
				colvarActiv190ValorInicial.IsForeignKey = false
				colvarActiv190ValorInicial.IsReadOnly = false
				' This is the first amount column, at index 11. The six …ValorInicial columns fill
				' indexes 11 to 16 in the order 190, 191, 192, 197, 198, 199.
				schema.Columns.Add(colvarActiv190ValorInicial)
				
				Dim colvarActiv191ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv191ValorInicial.ColumnName = "Activ191ValorInicial"
				colvarActiv191ValorInicial.DataType = DbType.Double
				colvarActiv191ValorInicial.MaxLength = 0
				colvarActiv191ValorInicial.AutoIncrement = false
				colvarActiv191ValorInicial.IsNullable = true
				colvarActiv191ValorInicial.IsPrimaryKey = false
				colvarActiv191ValorInicial.IsForeignKey = false
				colvarActiv191ValorInicial.IsReadOnly = false
				schema.Columns.Add(colvarActiv191ValorInicial)
				
				Dim colvarActiv192ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv192ValorInicial.ColumnName = "Activ192ValorInicial"
				colvarActiv192ValorInicial.DataType = DbType.Double
				colvarActiv192ValorInicial.MaxLength = 0
				colvarActiv192ValorInicial.AutoIncrement = false
				colvarActiv192ValorInicial.IsNullable = true
				colvarActiv192ValorInicial.IsPrimaryKey = false
				colvarActiv192ValorInicial.IsForeignKey = false
				colvarActiv192ValorInicial.IsReadOnly = false
				' Activ192ValorInicial lands at index 13. Its …Valor partner follows seven
				' positions later, at 20.
				schema.Columns.Add(colvarActiv192ValorInicial)
				
				Dim colvarActiv197ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv197ValorInicial.ColumnName = "Activ197ValorInicial"
				colvarActiv197ValorInicial.DataType = DbType.Double
				colvarActiv197ValorInicial.MaxLength = 0
				colvarActiv197ValorInicial.AutoIncrement = false
				colvarActiv197ValorInicial.IsNullable = true
				colvarActiv197ValorInicial.IsPrimaryKey = false
				colvarActiv197ValorInicial.IsForeignKey = false
				colvarActiv197ValorInicial.IsReadOnly = false
				schema.Columns.Add(colvarActiv197ValorInicial)
				
				Dim colvarActiv198ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv198ValorInicial.ColumnName = "Activ198ValorInicial"
				colvarActiv198ValorInicial.DataType = DbType.Double
				colvarActiv198ValorInicial.MaxLength = 0
				colvarActiv198ValorInicial.AutoIncrement = false
				colvarActiv198ValorInicial.IsNullable = true
				colvarActiv198ValorInicial.IsPrimaryKey = false
				colvarActiv198ValorInicial.IsForeignKey = false
				colvarActiv198ValorInicial.IsReadOnly = false
				schema.Columns.Add(colvarActiv198ValorInicial)
				
				Dim colvarActiv199ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv199ValorInicial.ColumnName = "Activ199ValorInicial"
				colvarActiv199ValorInicial.DataType = DbType.Double
				colvarActiv199ValorInicial.MaxLength = 0
				colvarActiv199ValorInicial.AutoIncrement = false
				colvarActiv199ValorInicial.IsNullable = true
				colvarActiv199ValorInicial.IsPrimaryKey = false
				colvarActiv199ValorInicial.IsForeignKey = false
				colvarActiv199ValorInicial.IsReadOnly = false
				' Activ199ValorInicial is the last of the six initial amounts, at index 16.
				' DataPagamentoInicial follows at 17, between the initial and current groups.
				schema.Columns.Add(colvarActiv199ValorInicial)
				
				' Payment dates are stored as text of up to 50 characters, not as DateTime.
				' Ordering and comparison on this column are by string, so the stored format
				' decides the result.
				Dim colvarDataPagamentoInicial As New TableSchema.TableColumn(schema)
				colvarDataPagamentoInicial.ColumnName = "DataPagamentoInicial"
				colvarDataPagamentoInicial.DataType = DbType.AnsiString
				' The DataPagamentoInicial property does not parse, format or truncate the value,
				' so whatever string the caller supplies is what Save sends.
				colvarDataPagamentoInicial.MaxLength = 50
				colvarDataPagamentoInicial.AutoIncrement = false
				colvarDataPagamentoInicial.IsNullable = true
				colvarDataPagamentoInicial.IsPrimaryKey = false
				colvarDataPagamentoInicial.IsForeignKey = false
				colvarDataPagamentoInicial.IsReadOnly = false
				schema.Columns.Add(colvarDataPagamentoInicial)
				
				Dim colvarActiv190Valor As New TableSchema.TableColumn(schema)
				colvarActiv190Valor.ColumnName = "Activ190Valor"
				colvarActiv190Valor.DataType = DbType.Double
				colvarActiv190Valor.MaxLength = 0
				colvarActiv190Valor.AutoIncrement = false
				colvarActiv190Valor.IsNullable = true
				colvarActiv190Valor.IsPrimaryKey = false
				colvarActiv190Valor.IsForeignKey = false
				colvarActiv190Valor.IsReadOnly = false
				' The current amounts start at index 18 and use the same order as the initial
				' ones. Each …Valor therefore sits at its …ValorInicial index plus 7; for example,
				' 11 + 7 = 18 for the 190 pair.
				schema.Columns.Add(colvarActiv190Valor)
				
				Dim colvarActiv191Valor As New TableSchema.TableColumn(schema)
				colvarActiv191Valor.ColumnName = "Activ191Valor"
				colvarActiv191Valor.DataType = DbType.Double
				colvarActiv191Valor.MaxLength = 0
				colvarActiv191Valor.AutoIncrement = false
				colvarActiv191Valor.IsNullable = true
				colvarActiv191Valor.IsPrimaryKey = false
				colvarActiv191Valor.IsForeignKey = false
				colvarActiv191Valor.IsReadOnly = false
				schema.Columns.Add(colvarActiv191Valor)
				
				Dim colvarActiv192Valor As New TableSchema.TableColumn(schema)
				colvarActiv192Valor.ColumnName = "Activ192Valor"
				colvarActiv192Valor.DataType = DbType.Double
				colvarActiv192Valor.MaxLength = 0
				colvarActiv192Valor.AutoIncrement = false
				colvarActiv192Valor.IsNullable = true
				colvarActiv192Valor.IsPrimaryKey = false
				colvarActiv192Valor.IsForeignKey = false
				colvarActiv192Valor.IsReadOnly = false
				schema.Columns.Add(colvarActiv192Valor)
				
				Dim colvarActiv197Valor As New TableSchema.TableColumn(schema)
				colvarActiv197Valor.ColumnName = "Activ197Valor"
				colvarActiv197Valor.DataType = DbType.Double
				colvarActiv197Valor.MaxLength = 0
				colvarActiv197Valor.AutoIncrement = false
				colvarActiv197Valor.IsNullable = true
				colvarActiv197Valor.IsPrimaryKey = false
				colvarActiv197Valor.IsForeignKey = false
				colvarActiv197Valor.IsReadOnly = false
				schema.Columns.Add(colvarActiv197Valor)
				
				Dim colvarActiv198Valor As New TableSchema.TableColumn(schema)
				colvarActiv198Valor.ColumnName = "Activ198Valor"
				colvarActiv198Valor.DataType = DbType.Double
				colvarActiv198Valor.MaxLength = 0
				colvarActiv198Valor.AutoIncrement = false
				colvarActiv198Valor.IsNullable = true
				colvarActiv198Valor.IsPrimaryKey = false
				colvarActiv198Valor.IsForeignKey = false
				colvarActiv198Valor.IsReadOnly = false
				schema.Columns.Add(colvarActiv198Valor)
				
				Dim colvarActiv199Valor As New TableSchema.TableColumn(schema)
				colvarActiv199Valor.ColumnName = "Activ199Valor"
				colvarActiv199Valor.DataType = DbType.Double
				colvarActiv199Valor.MaxLength = 0
				colvarActiv199Valor.AutoIncrement = false
				colvarActiv199Valor.IsNullable = true
				colvarActiv199Valor.IsPrimaryKey = false
				colvarActiv199Valor.IsForeignKey = false
				colvarActiv199Valor.IsReadOnly = false
				' Activ199Valor closes the current group at index 23, and DataPagamento follows at
				' 24.
				schema.Columns.Add(colvarActiv199Valor)
				
				' DataPagamento is text like DataPagamentoInicial, with the same 50-character
				' limit and string comparison.
				Dim colvarDataPagamento As New TableSchema.TableColumn(schema)
				colvarDataPagamento.ColumnName = "DataPagamento"
				colvarDataPagamento.DataType = DbType.AnsiString
				' Like DataPagamentoInicial, this text column has no parsing or format check in
				' its property.
				colvarDataPagamento.MaxLength = 50
				colvarDataPagamento.AutoIncrement = false
				colvarDataPagamento.IsNullable = true
				colvarDataPagamento.IsPrimaryKey = false
				colvarDataPagamento.IsForeignKey = false
				colvarDataPagamento.IsReadOnly = false
				schema.Columns.Add(colvarDataPagamento)
				
				Dim colvarUtilizador As New TableSchema.TableColumn(schema)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				' Utilizador is text of up to 255 characters at index 25. It is a separate column
				' from CreatedBy and ModifiedBy.
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = false
				colvarUtilizador.IsNullable = true
				colvarUtilizador.IsPrimaryKey = false
				colvarUtilizador.IsForeignKey = false
				colvarUtilizador.IsReadOnly = false
				schema.Columns.Add(colvarUtilizador)
				
				' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are all nullable. Nothing in
				' this schema fills them, and Insert and Update write whatever the caller passes.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn and ModifiedOn are the only DateTime columns in this table; the two
				' payment-date columns are text.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				' CreatedOn is the first audit column, at index 26. The four audit columns occupy
				' 26 to 29.
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' CreatedBy and ModifiedBy have the same 255-character text limit as Utilizador.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				' ModifiedBy is the 30th Add, at index 29, and is the last column before the 957
				' and 519 pairs.
				schema.Columns.Add(colvarModifiedBy)
				
				' These columns follow the audit fields, so their typed column indexes are 30 to
				' 33. Moving them before the audit fields would change the indexes from 26
				' onwards.
				Dim colvarActiv957ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv957ValorInicial.ColumnName = "Activ957ValorInicial"
				colvarActiv957ValorInicial.DataType = DbType.Double
				colvarActiv957ValorInicial.MaxLength = 0
				colvarActiv957ValorInicial.AutoIncrement = false
				colvarActiv957ValorInicial.IsNullable = true
				colvarActiv957ValorInicial.IsPrimaryKey = false
				colvarActiv957ValorInicial.IsForeignKey = false
				colvarActiv957ValorInicial.IsReadOnly = false
				' Unlike the 190–199 groups, each of these pairs is adjacent: 957 takes indexes 30
				' and 31, and 519 takes 32 and 33.
				schema.Columns.Add(colvarActiv957ValorInicial)
				
				Dim colvarActiv957Valor As New TableSchema.TableColumn(schema)
				colvarActiv957Valor.ColumnName = "Activ957Valor"
				colvarActiv957Valor.DataType = DbType.Double
				colvarActiv957Valor.MaxLength = 0
				colvarActiv957Valor.AutoIncrement = false
				colvarActiv957Valor.IsNullable = true
				colvarActiv957Valor.IsPrimaryKey = false
				colvarActiv957Valor.IsForeignKey = false
				colvarActiv957Valor.IsReadOnly = false
				schema.Columns.Add(colvarActiv957Valor)
				
				Dim colvarActiv519ValorInicial As New TableSchema.TableColumn(schema)
				colvarActiv519ValorInicial.ColumnName = "Activ519ValorInicial"
				colvarActiv519ValorInicial.DataType = DbType.Double
				colvarActiv519ValorInicial.MaxLength = 0
				colvarActiv519ValorInicial.AutoIncrement = false
				colvarActiv519ValorInicial.IsNullable = true
				colvarActiv519ValorInicial.IsPrimaryKey = false
				colvarActiv519ValorInicial.IsForeignKey = false
				colvarActiv519ValorInicial.IsReadOnly = false
				schema.Columns.Add(colvarActiv519ValorInicial)
				
				Dim colvarActiv519Valor As New TableSchema.TableColumn(schema)
				colvarActiv519Valor.ColumnName = "Activ519Valor"
				colvarActiv519Valor.DataType = DbType.Double
				colvarActiv519Valor.MaxLength = 0
				colvarActiv519Valor.AutoIncrement = false
				colvarActiv519Valor.IsNullable = true
				colvarActiv519Valor.IsPrimaryKey = false
				colvarActiv519Valor.IsForeignKey = false
				colvarActiv519Valor.IsReadOnly = false
				' Activ519Valor is the final Add. The registration that follows therefore sees all
				' 34 columns in their fixed order.
				schema.Columns.Add(colvarActiv519Valor)
				
				' BaseSchema is set before the provider registration, so a Schema read after this
				' point finds it and does not call SetSQLProps again.
				BaseSchema = schema
				' The table is registered under this name with the named provider. Queries built
				' from this schema must use the same provider name, or they will not find the
				' table.
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("RequisicaoFundosLOG",schema)
			End If
		End Sub
		
	''' <summary>
	''' Reading Schema here builds the table schema if no instance has done so yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		' Each call returns a new Query bound to the shared schema. Callers share the table
		' definition but not the Query object or its conditions.
		Return New Query(Schema)
	End Function
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' All scalar properties serialise as XML attributes under the property name. NULL numeric
		''' and date columns therefore appear as 0 or 1900-01-01, not as absent attributes.
		''' </summary>
		<XmlAttribute("Pk_RequisicaoFundosLOG")> _
		Public Property Pk_RequisicaoFundosLOG As Integer
			Get
				' The value is read with a non-nullable Integer type, which fits this column
				' because it is the one declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_RequisicaoFundosLOG)
			End Get
			Set(ByVal value As Integer)
				' Update calls this setter to name the row it changes, before it clears IsNew.
				SetColumnValue(Columns.Pk_RequisicaoFundosLOG, value)
			End Set
		End Property
		  
		''' <summary>
		''' The XML attribute name matches both the property and the database column here. For the
		''' FK_ and PK_ columns, the XML uses the property spelling instead.
		''' </summary>
		<XmlAttribute("TipoLog")> _
		Public Property TipoLog As String
			Get
				' String columns return Nothing when NULL, with no HasValue companion. Callers
				' must check for Nothing themselves.
				Return GetColumnValue(Of String)(Columns.TipoLog)
			End Get
			Set(ByVal value As String)
				' The string passes straight through to the column, so assigning Nothing stores
				' NULL. Unlike the numeric columns, there is no HasValue pair for strings.
				SetColumnValue(Columns.TipoLog, value)
			End Set
		End Property
		  
		''' <summary>
		''' The attribute is named "Fk_Escola", the property spelling, while SQL uses "FK_Escola".
		''' XML and the database therefore show different case for the same column.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
				' A NULL column reads as 0, so a stored 0 and a missing value look the same. Use
				' Fk_EscolaHasValue to tell them apart.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
				' prop is a Nullable(Of Integer). HasValue is False exactly when the column holds
				' NULL.
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The setter takes a plain Integer, so it can never write NULL. Only
				' Fk_EscolaHasValue = False clears the column.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' This is excluded from XML because it only mirrors whether Fk_Escola is NULL. The
		''' serialised Fk_Escola attribute carries 0 for a NULL column, so the distinction is lost
		''' in XML.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				' A stored 0 makes this getter return True, whereas Fk_Escola alone would read 0
				' both for that row and for a NULL one.
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to NULL. True writes 0 only when the column is currently
				' NULL and leaves an existing value untouched, so setting True on a value of 7
				' keeps 7.
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Ano")> _
		Public Property Ano As Integer
			Get
				' This uses the same NULL-to-0 mapping as Fk_Escola, so a stored 0 and a NULL Ano
				' read the same here. AnoHasValue tells them apart.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' No range check is done here; the Integer is recorded and written on the next
				' Save.
				SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoHasValue() As Boolean
			Get
				' This returns False only when Ano is NULL on this object. It looks at the
				' in-memory value, not at the database.
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Ano, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano) Is Nothing Then
					' Worked example: Ano is NULL, then AnoHasValue = True makes Ano 0 and
					' AnoHasValue True. Setting AnoHasValue = False afterwards puts NULL back, and
					' Ano reads 0 again.
					SetColumnValue(Columns.Ano, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer
			Get
				' A NULL Mes reads as 0, so a stored 0 and a NULL Mes are told apart only through
				' MesHasValue.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Values such as 0, 13 or -1 are stored exactly as given.
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MesHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Mes, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing Then
					' Setting MesHasValue True on a NULL Mes stores 0, which the Mes getter cannot
					' tell from a NULL Mes.
					SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("FonteFinanc")> _
		Public Property FonteFinanc As Integer
			Get
				' A NULL FonteFinanc reads as 0 here; FonteFinancHasValue reports whether the
				' column actually holds a value.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Assigning here always writes a number, even 0; clearing to NULL goes through
				' FonteFinancHasValue = False.
				SetColumnValue(Columns.FonteFinanc, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property FonteFinancHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.FonteFinanc, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc) Is Nothing Then
					SetColumnValue(Columns.FonteFinanc, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_RequisicaoFundos")> _
		Public Property Fk_RequisicaoFundos As Integer
			Get
				' A NULL Fk_RequisicaoFundos reads as 0, the same mapping as the other nullable
				' integer columns.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RequisicaoFundos)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The value is written as given, with no lookup of any related row.
				SetColumnValue(Columns.Fk_RequisicaoFundos, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_RequisicaoFundosHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RequisicaoFundos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Fk_RequisicaoFundos, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RequisicaoFundos) Is Nothing Then
					' Setting Fk_RequisicaoFundosHasValue True on a NULL column stores 0, while a
					' non-zero value already present is kept.
					SetColumnValue(Columns.Fk_RequisicaoFundos, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("NumeroRequisicaoInicial")> _
		Public Property NumeroRequisicaoInicial As Integer
			Get
				' A NULL NumeroRequisicaoInicial reads as 0; NumeroRequisicaoInicialHasValue
				' distinguishes that case from a stored 0.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicaoInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Writing this property leaves NumeroRequisicao unchanged; the two columns are set
				' independently.
				SetColumnValue(Columns.NumeroRequisicaoInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroRequisicaoInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicaoInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.NumeroRequisicaoInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicaoInicial) Is Nothing Then
					SetColumnValue(Columns.NumeroRequisicaoInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("NumeroRequisicao")> _
		Public Property NumeroRequisicao As Integer
			Get
				' A NULL NumeroRequisicao also reads as 0 and has its own HasValue companion.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicao)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumeroRequisicao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroRequisicaoHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicao) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.NumeroRequisicao, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroRequisicao) Is Nothing Then
					SetColumnValue(Columns.NumeroRequisicao, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_Rubrica")> _
		Public Property Fk_Rubrica As Integer
			Get
				' A NULL Fk_Rubrica reads as 0.
				Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Fk_Rubrica and DescricaoRubrica are independent columns; setting one does not
				' fill the other.
				SetColumnValue(Columns.Fk_Rubrica, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_RubricaHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Fk_Rubrica, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica) Is Nothing Then
					SetColumnValue(Columns.Fk_Rubrica, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DescricaoRubrica")> _
		Public Property DescricaoRubrica As String
			Get
				' This returns Nothing for a NULL column and the stored text otherwise, with no
				' default substituted.
				Return GetColumnValue(Of String)(Columns.DescricaoRubrica)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoRubrica, value)
			End Set
		End Property
		  
		<XmlAttribute("Activ190ValorInicial")> _
		Public Property Activ190ValorInicial As Double
			Get
				' The amounts are binary Double, so a decimal value such as 0.1 is held
				' approximately. For example, 0.1 + 0.2 gives 0.30000000000000004, not 0.3. A NULL
				' amount reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				' The Double is recorded unchanged, with no rounding to a fixed number of decimals
				' before Save.
				SetColumnValue(Columns.Activ190ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ190ValorInicialHasValue() As Boolean
			Get
				' A stored 0.0 makes this return True, while Activ190ValorInicial would read 0 for
				' both a stored 0.0 and NULL.
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ190ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190ValorInicial) Is Nothing Then
					' Setting True on a NULL amount stores 0.0; an existing amount is kept.
					SetColumnValue(Columns.Activ190ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ191ValorInicial")> _
		Public Property Activ191ValorInicial As Double
			Get
				' Summing Activ191ValorInicial over many rows treats NULL rows as 0, because this
				' getter returns 0 for them.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Any Double is accepted, including negative amounts.
				SetColumnValue(Columns.Activ191ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ191ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ191ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ191ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ192ValorInicial")> _
		Public Property Activ192ValorInicial As Double
			Get
				' This uses the same NULL-to-0 mapping as the other amount getters.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ192ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ192ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ192ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192ValorInicial) Is Nothing Then
					' This stores 0 only when the amount is NULL; an existing amount such as 12.5
					' stays 12.5.
					SetColumnValue(Columns.Activ192ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ197ValorInicial")> _
		Public Property Activ197ValorInicial As Double
			Get
				' A NULL Activ197ValorInicial reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ197ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ197ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ197ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ197ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ198ValorInicial")> _
		Public Property Activ198ValorInicial As Double
			Get
				' A NULL Activ198ValorInicial reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ198ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ198ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ198ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ198ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ199ValorInicial")> _
		Public Property Activ199ValorInicial As Double
			Get
				' A NULL Activ199ValorInicial reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ199ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ199ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ199ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ199ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DataPagamentoInicial")> _
		Public Property DataPagamentoInicial As String
			Get
				' This returns Nothing for NULL. Any stored text is returned as is, in whatever
				' date format it was written.
				Return GetColumnValue(Of String)(Columns.DataPagamentoInicial)
			End Get
			Set(ByVal value As String)
				' The string is stored unchanged; no date conversion happens on this path.
				SetColumnValue(Columns.DataPagamentoInicial, value)
			End Set
		End Property
		  
		<XmlAttribute("Activ190Valor")> _
		Public Property Activ190Valor As Double
			Get
				' The current amount is read separately from Activ190ValorInicial; no difference
				' or total between the two is computed here.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Writing the current amount leaves Activ190ValorInicial untouched.
				SetColumnValue(Columns.Activ190Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ190ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ190Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ190Valor) Is Nothing Then
					' Setting Activ190ValorHasValue True on a NULL amount stores 0.0 and keeps any
					' existing amount.
					SetColumnValue(Columns.Activ190Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ191Valor")> _
		Public Property Activ191Valor As Double
			Get
				' A NULL Activ191Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ191Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ191ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ191Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ191Valor) Is Nothing Then
					SetColumnValue(Columns.Activ191Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ192Valor")> _
		Public Property Activ192Valor As Double
			Get
				' A NULL Activ192Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ192Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ192ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ192Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ192Valor) Is Nothing Then
					SetColumnValue(Columns.Activ192Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ197Valor")> _
		Public Property Activ197Valor As Double
			Get
				' A NULL Activ197Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ197Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ197ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ197Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ197Valor) Is Nothing Then
					SetColumnValue(Columns.Activ197Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ198Valor")> _
		Public Property Activ198Valor As Double
			Get
				' A NULL Activ198Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ198Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ198ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ198Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ198Valor) Is Nothing Then
					SetColumnValue(Columns.Activ198Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ199Valor")> _
		Public Property Activ199Valor As Double
			Get
				' A NULL Activ199Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ199Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ199ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ199Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ199Valor) Is Nothing Then
					SetColumnValue(Columns.Activ199Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DataPagamento")> _
		Public Property DataPagamento As String
			Get
				' This returns Nothing for a NULL DataPagamento.
				Return GetColumnValue(Of String)(Columns.DataPagamento)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DataPagamento, value)
			End Set
		End Property
		  
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador As String
			Get
				' Utilizador is read directly as text. It is not derived from CreatedBy,
				' ModifiedBy or the user name passed to Save.
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		  
		''' <summary>
		''' The XmlAttribute value is the 1900-01-01 sentinel when the column is NULL, so
		''' deserialising writes that date back as a real value.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not prop.HasValue Then
					' A NULL CreatedOn reads as 1900-01-01 rather than DateTime.MinValue. Code
					' comparing dates must treat that date as "no value", or check
					' CreatedOnHasValue.
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' The setter takes a DateTime and writes it unchanged. DateTime.MinValue or any
				' other value is passed through, with no conversion to or from the 1900-01-01
				' sentinel.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				' This is the only way to tell a NULL CreatedOn from a stored 1900-01-01, since
				' both read the same through CreatedOn.
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					' Setting True on a NULL CreatedOn stores the same 1900-01-01 sentinel the
					' getter returns for NULL. After this, the row holds a real 1900-01-01 and
					' CreatedOnHasValue stays True.
					SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' This returns Nothing for a NULL CreatedBy.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not prop.HasValue Then
					' A NULL ModifiedOn reads as 1900-01-01, the same sentinel used for CreatedOn.
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' As with CreatedOn, the DateTime is stored exactly as given.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				' This is the only way to distinguish a NULL ModifiedOn from a stored 1900-01-01.
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					' Setting True on a NULL ModifiedOn stores 1900-01-01 as a real value, and
					' ModifiedOnHasValue stays True afterwards.
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				' This returns Nothing for a NULL ModifiedBy.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("Activ957ValorInicial")> _
		Public Property Activ957ValorInicial As Double
			Get
				' A NULL Activ957ValorInicial reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ957ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ957ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ957ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ957ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ957Valor")> _
		Public Property Activ957Valor As Double
			Get
				' A NULL Activ957Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ957Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ957ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ957Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ957Valor) Is Nothing Then
					SetColumnValue(Columns.Activ957Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ519ValorInicial")> _
		Public Property Activ519ValorInicial As Double
			Get
				' A NULL Activ519ValorInicial reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519ValorInicial)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ519ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ519ValorInicialHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519ValorInicial) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ519ValorInicial, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519ValorInicial) Is Nothing Then
					SetColumnValue(Columns.Activ519ValorInicial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Activ519Valor")> _
		Public Property Activ519Valor As Double
			Get
				' A NULL Activ519Valor reads as 0.
				Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Activ519Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Activ519ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519Valor) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Activ519Valor, Nothing)
				ElseIf value AndAlso GetColumnValue(Of System.Nullable(Of Double))(Columns.Activ519Valor) Is Nothing Then
					SetColumnValue(Columns.Activ519Valor, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Every property getter and setter passes one of these Shared strings to GetColumnValue or
		''' SetColumnValue. Callers can use the same names to build queries without repeating string
		''' literals.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and Shared
			''' fields do not count. This field keeps the structure legal; the column names below
			''' are all Shared and are read without an instance.
			''' </summary>
			Dim x As Integer
			
			 ''' <summary>
			 ''' These strings must match the ColumnName set in GetTableSchema exactly, including
			 ''' case, such as "PK_" and "FK_". The property names use "Pk_" and "Fk_", but the
			 ''' database names are the ones passed to GetColumnValue and SetColumnValue.
			 ''' </summary>
			 Shared Pk_RequisicaoFundosLOG As String = "PK_RequisicaoFundosLOG"
			 ''' <summary>
			 ''' These are Shared fields and not constants, so assigning one of them elsewhere would
			 ''' change the name used by every later property access.
			 ''' </summary>
			 Shared TipoLog As String = "TipoLog"
			 Shared Fk_Escola As String = "FK_Escola"
			 Shared Ano As String = "Ano"
			 Shared Mes As String = "Mes"
			 Shared FonteFinanc As String = "FonteFinanc"
			 Shared Fk_RequisicaoFundos As String = "FK_RequisicaoFundos"
			 Shared NumeroRequisicaoInicial As String = "NumeroRequisicaoInicial"
			 Shared NumeroRequisicao As String = "NumeroRequisicao"
			 Shared Fk_Rubrica As String = "FK_Rubrica"
			 Shared DescricaoRubrica As String = "DescricaoRubrica"
			 Shared Activ190ValorInicial As String = "Activ190ValorInicial"
			 Shared Activ191ValorInicial As String = "Activ191ValorInicial"
			 Shared Activ192ValorInicial As String = "Activ192ValorInicial"
			 Shared Activ197ValorInicial As String = "Activ197ValorInicial"
			 Shared Activ198ValorInicial As String = "Activ198ValorInicial"
			 Shared Activ199ValorInicial As String = "Activ199ValorInicial"
			 Shared DataPagamentoInicial As String = "DataPagamentoInicial"
			 Shared Activ190Valor As String = "Activ190Valor"
			 Shared Activ191Valor As String = "Activ191Valor"
			 Shared Activ192Valor As String = "Activ192Valor"
			 Shared Activ197Valor As String = "Activ197Valor"
			 Shared Activ198Valor As String = "Activ198Valor"
			 Shared Activ199Valor As String = "Activ199Valor"
			 Shared DataPagamento As String = "DataPagamento"
			 Shared Utilizador As String = "Utilizador"
			 Shared CreatedOn As String = "CreatedOn"
			 Shared CreatedBy As String = "CreatedBy"
			 Shared ModifiedOn As String = "ModifiedOn"
			 Shared ModifiedBy As String = "ModifiedBy"
			 ''' <summary>
			 ''' Lookups go by name, so the order of fields in this structure has no effect. Only
			 ''' the order of Columns.Add in GetTableSchema fixes the typed column indexes.
			 ''' </summary>
			 Shared Activ957ValorInicial As String = "Activ957ValorInicial"
			 Shared Activ957Valor As String = "Activ957Valor"
			 Shared Activ519ValorInicial As String = "Activ519ValorInicial"
			 Shared Activ519Valor As String = "Activ519Valor"
		End Structure
		
		#End Region
		  
		
		#Region "Shared Insert"
		
	'Persistent Insert, with Audit values
		Public Overloads Shared Sub Insert(ByVal varTipoLog As String,ByVal varFk_Escola As Integer,ByVal varAno As Integer,ByVal varMes As Integer,ByVal varFonteFinanc As Integer,ByVal varFk_RequisicaoFundos As Integer,ByVal varNumeroRequisicaoInicial As Integer,ByVal varNumeroRequisicao As Integer,ByVal varFk_Rubrica As Integer,ByVal varDescricaoRubrica As String,ByVal varActiv190ValorInicial As Double,ByVal varActiv191ValorInicial As Double,ByVal varActiv192ValorInicial As Double,ByVal varActiv197ValorInicial As Double,ByVal varActiv198ValorInicial As Double,ByVal varActiv199ValorInicial As Double,ByVal varDataPagamentoInicial As String,ByVal varActiv190Valor As Double,ByVal varActiv191Valor As Double,ByVal varActiv192Valor As Double,ByVal varActiv197Valor As Double,ByVal varActiv198Valor As Double,ByVal varActiv199Valor As Double,ByVal varDataPagamento As String,ByVal varUtilizador As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varActiv957ValorInicial As Double,ByVal varActiv957Valor As Double,ByVal varActiv519ValorInicial As Double,ByVal varActiv519Valor As Double)
		
			' New() applies schema defaults and MarkNew, so the Save at the end issues an INSERT.
			' Pk_RequisicaoFundosLOG is never set because the column is auto-increment and the
			' database assigns it.
			Dim item As New RequisicaoFundosLOG()
			
			' Every parameter is a non-nullable Integer, Double, DateTime or String. Through this
			' method the nullable numeric columns therefore get 0, never NULL; callers needing
			' NULL must build the object and use the HasValue setters.
			item.TipoLog = varTipoLog
						
			' The assignments run in parameter order, and that order does not affect the SQL. Each
			' setter only records a value on item until Save runs.
			item.Fk_Escola = varFk_Escola
						
			item.Ano = varAno
						
			item.Mes = varMes
						
			item.FonteFinanc = varFonteFinanc
						
			item.Fk_RequisicaoFundos = varFk_RequisicaoFundos
						
			item.NumeroRequisicaoInicial = varNumeroRequisicaoInicial
						
			item.NumeroRequisicao = varNumeroRequisicao
						
			item.Fk_Rubrica = varFk_Rubrica
						
			' varDescricaoRubrica may be Nothing; the string setter passes it through, so the
			' column is saved as NULL.
			item.DescricaoRubrica = varDescricaoRubrica
						
			item.Activ190ValorInicial = varActiv190ValorInicial
						
			item.Activ191ValorInicial = varActiv191ValorInicial
						
			item.Activ192ValorInicial = varActiv192ValorInicial
						
			item.Activ197ValorInicial = varActiv197ValorInicial
						
			item.Activ198ValorInicial = varActiv198ValorInicial
						
			item.Activ199ValorInicial = varActiv199ValorInicial
						
			' The payment-date text is stored as supplied, with no parsing or formatting on this
			' path.
			item.DataPagamentoInicial = varDataPagamentoInicial
						
			item.Activ190Valor = varActiv190Valor
						
			item.Activ191Valor = varActiv191Valor
						
			item.Activ192Valor = varActiv192Valor
						
			item.Activ197Valor = varActiv197Valor
						
			item.Activ198Valor = varActiv198Valor
						
			item.Activ199Valor = varActiv199Valor
						
			item.DataPagamento = varDataPagamento
						
			' Utilizador is a separate column from CreatedBy and ModifiedBy, and it is written
			' only from this argument.
			item.Utilizador = varUtilizador
						
			' CreatedOn and ModifiedOn are written exactly as passed. The caller decides these
			' audit times; they are not taken from the clock here.
			item.CreatedOn = varCreatedOn
						
			' varCreatedBy is assigned to its column here, independently of the name passed to
			' Save below.
			item.CreatedBy = varCreatedBy
						
			item.ModifiedOn = varModifiedOn
						
			item.ModifiedBy = varModifiedBy
						
			item.Activ957ValorInicial = varActiv957ValorInicial
						
			item.Activ957Valor = varActiv957Valor
						
			item.Activ519ValorInicial = varActiv519ValorInicial
						
			item.Activ519Valor = varActiv519Valor
						
		    ' The audit user comes from the ASP.NET request when one is active. Outside a request,
		    ' such as in a background thread or a non-web host, it comes from the thread
		    ' principal, so both paths stamp a name.
		    if (System.Web.HttpContext.Current IsNot Nothing) Then
                ' The object is still marked new from its constructor, so this Save issues an
                ' INSERT. The request user's identity name is the argument passed to Save.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' The name returned depends on how the host set Thread.CurrentPrincipal before
                ' this call.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

        #End Region

		#Region "Shared Update"
	
		''' <summary>
		''' The key comes first, followed by the same 33 column arguments as Insert in the same
		''' order, so an Insert call becomes an Update call by prepending the key.
		''' </summary>
		Public Overloads Shared Sub Update(ByVal varPk_RequisicaoFundosLOG As Integer, ByVal varTipoLog As String,ByVal varFk_Escola As Integer,ByVal varAno As Integer,ByVal varMes As Integer,ByVal varFonteFinanc As Integer,ByVal varFk_RequisicaoFundos As Integer,ByVal varNumeroRequisicaoInicial As Integer,ByVal varNumeroRequisicao As Integer,ByVal varFk_Rubrica As Integer,ByVal varDescricaoRubrica As String,ByVal varActiv190ValorInicial As Double,ByVal varActiv191ValorInicial As Double,ByVal varActiv192ValorInicial As Double,ByVal varActiv197ValorInicial As Double,ByVal varActiv198ValorInicial As Double,ByVal varActiv199ValorInicial As Double,ByVal varDataPagamentoInicial As String,ByVal varActiv190Valor As Double,ByVal varActiv191Valor As Double,ByVal varActiv192Valor As Double,ByVal varActiv197Valor As Double,ByVal varActiv198Valor As Double,ByVal varActiv199Valor As Double,ByVal varDataPagamento As String,ByVal varUtilizador As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varActiv957ValorInicial As Double,ByVal varActiv957Valor As Double,ByVal varActiv519ValorInicial As Double,ByVal varActiv519Valor As Double)
			' New() runs SetDefaults and MarkNew. IsNew is reset further down, so the defaults
			' only matter for columns this method does not set, and it sets all of them.
			Dim item As New RequisicaoFundosLOG()
			
				' The primary key is the only value that identifies the row to change. Every other
				' argument overwrites its column, even when the caller meant to leave it alone.
				item.Pk_RequisicaoFundosLOG = varPk_RequisicaoFundosLOG
			
				' Passing Nothing here replaces any stored TipoLog with NULL.
				item.TipoLog = varTipoLog
			
				' Passing 0 for a foreign-key style column writes 0, not NULL, because the Integer
				' setters cannot express NULL.
				item.Fk_Escola = varFk_Escola
			
				item.Ano = varAno
			
				item.Mes = varMes
			
				item.FonteFinanc = varFonteFinanc
			
				item.Fk_RequisicaoFundos = varFk_RequisicaoFundos
			
				item.NumeroRequisicaoInicial = varNumeroRequisicaoInicial
			
				item.NumeroRequisicao = varNumeroRequisicao
			
				item.Fk_Rubrica = varFk_Rubrica
			
				item.DescricaoRubrica = varDescricaoRubrica
			
				item.Activ190ValorInicial = varActiv190ValorInicial
			
				item.Activ191ValorInicial = varActiv191ValorInicial
			
				item.Activ192ValorInicial = varActiv192ValorInicial
			
				item.Activ197ValorInicial = varActiv197ValorInicial
			
				item.Activ198ValorInicial = varActiv198ValorInicial
			
				item.Activ199ValorInicial = varActiv199ValorInicial
			
				' The stored text is replaced by varDataPagamentoInicial even if the caller only
				' meant to change amounts.
				item.DataPagamentoInicial = varDataPagamentoInicial
			
				item.Activ190Valor = varActiv190Valor
			
				item.Activ191Valor = varActiv191Valor
			
				item.Activ192Valor = varActiv192Valor
			
				item.Activ197Valor = varActiv197Valor
			
				item.Activ198Valor = varActiv198Valor
			
				item.Activ199Valor = varActiv199Valor
			
				item.DataPagamento = varDataPagamento
			
				item.Utilizador = varUtilizador
			
				' Example: passing New DateTime(1900, 1, 1) writes that date as a real value, and
				' CreatedOnHasValue then reads True on a later load.
				item.CreatedOn = varCreatedOn
			
				' Passing Nothing for varCreatedBy replaces a stored creator name with NULL.
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Activ957ValorInicial = varActiv957ValorInicial
			
				item.Activ957Valor = varActiv957Valor
			
				item.Activ519ValorInicial = varActiv519ValorInicial
			
				item.Activ519Valor = varActiv519Valor
			
			' Marking the item as not new makes Save write an UPDATE keyed on
			' Pk_RequisicaoFundosLOG instead of an INSERT. The row is never loaded first, so every
			' column, including CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, is taken from the
			' arguments and replaces what is stored.
			item.IsNew = false
			
		    ' This uses the same user lookup as Insert: the request user inside ASP.NET, otherwise
		    ' the thread principal.
		    if (System.Web.HttpContext.Current IsNot Nothing) Then
                ' With IsNew False, this Save updates the row whose key was set at the top of the
                ' method.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, the thread principal's name is what gets passed to Save, the
                ' same as in Insert.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' The typed column accessors read the schema by position, so index n is the (n+1)-th
		''' Columns.Add in GetTableSchema. For example, Activ957ValorInicial is the 31st column
		''' added, so its index is 30. Inserting, removing or reordering a column there shifts every
		''' index after it, and these accessors would then return the wrong column without any
		''' error.
		''' </summary>
		Public Shared ReadOnly Property Pk_RequisicaoFundosLOGColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the primary key because it is the first column added in
				' GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 is the second Add in GetTableSchema, TipoLog.
		''' </summary>
		Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				' Index 2 is FK_Escola, the first of the nullable integer columns.
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
			Get
				' Index 3 is Ano.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
			Get
				' Index 4 is Mes.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property FonteFinancColumn() As TableSchema.TableColumn
			Get
				' Index 5 is FonteFinanc.
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_RequisicaoFundosColumn() As TableSchema.TableColumn
			Get
				' Index 6 is FK_RequisicaoFundos.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroRequisicaoInicialColumn() As TableSchema.TableColumn
			Get
				' Index 7 is NumeroRequisicaoInicial; NumeroRequisicao follows at 8.
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroRequisicaoColumn() As TableSchema.TableColumn
			Get
				' Index 8 is NumeroRequisicao.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
			Get
				' Index 9 is FK_Rubrica.
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoRubricaColumn() As TableSchema.TableColumn
			Get
				' Index 10 is DescricaoRubrica, the last column before the amounts.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ190ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 11 is the first initial amount; its current partner, Activ190Valor, is at
				' 11 + 7 = 18.
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ191ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 12 pairs with Activ191ValorColumn at 19.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ192ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 13 pairs with Activ192ValorColumn at 20.
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ197ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 14 pairs with Activ197ValorColumn at 21.
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ198ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 15 pairs with Activ198ValorColumn at 22.
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ199ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 16 pairs with Activ199ValorColumn at 23.
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataPagamentoInicialColumn() As TableSchema.TableColumn
			Get
				' Index 17 separates the initial and current amount groups; it is the one column
				' that breaks the seven-position gap between partners.
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ190ValorColumn() As TableSchema.TableColumn
			Get
				' Index 18; subtracting 7 gives 11, Activ190ValorInicialColumn.
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ191ValorColumn() As TableSchema.TableColumn
			Get
				' Index 19, partner of index 12.
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ192ValorColumn() As TableSchema.TableColumn
			Get
				' Index 20, partner of index 13.
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ197ValorColumn() As TableSchema.TableColumn
			Get
				' Index 21, partner of index 14.
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ198ValorColumn() As TableSchema.TableColumn
			Get
				' Index 22, partner of index 15.
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ199ValorColumn() As TableSchema.TableColumn
			Get
				' Index 23, partner of index 16 and the last of the current amounts before
				' DataPagamento.
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
			Get
				' Index 24 is DataPagamento, the text column after the current amounts.
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				' Index 25 is Utilizador.
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 26 is CreatedOn, the first of the four audit columns at 26 to 29.
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				' Index 27 is CreatedBy.
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				' Index 28 is ModifiedOn.
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 29 is ModifiedBy, the last audit column.
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ957ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ957ValorColumn() As TableSchema.TableColumn
			Get
				' Index 31 is directly after Activ957ValorInicial at 30, because the 957 pair was
				' added as adjacent columns.
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ519ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 32 starts the 519 pair; its current amount follows at 33.
				Return Schema.Columns(32)
			End Get
		End Property
		
		Public Shared ReadOnly Property Activ519ValorColumn() As TableSchema.TableColumn
			Get
				' Index 33 is the last of the 34 columns added in GetTableSchema. A new column
				' appended there would take index 34.
				Return Schema.Columns(33)
			End Get
		End Property
		
		#End Region
    End Class
End Namespace
