Imports SubSonic

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class which wraps the GuiasVencimentos table.
	''' </summary>
<Serializable()> _
Public Class GuiasVencimento
    Inherits ActiveRecord(Of GuiasVencimento)

#Region "Default Settings"
	''' <summary>
	''' This class is the ActiveRecord wrapper for one GuiasVencimentos row. This constructor
	''' creates a new record, applies column defaults through SetDefaults, and marks it new, so the
	''' first Save inserts a row.
	''' </summary>
	Public Sub New()
		' SetSQLProps comes first because InitSetDefaults on the next line, and every later
		' GetColumnValue or SetColumnValue, work against the column list that GetTableSchema
		' registers. Once the schema exists, this call only passes through the IsSchemaInitialized
		' guard and returns.
		SetSQLProps()
		' Insert and Update both start from this constructor. Each then assigns every one of the
		' 32 non-key columns from its arguments, so in rows they write, any default set here
		' survives only where no argument replaces it.
		InitSetDefaults()
		' MarkNew runs last, after the defaults are in place, so the record leaves the constructor
		' flagged for insertion. Update has to reverse exactly this flag by setting IsNew to False
		' before it saves.
		MarkNew()
	End Sub
	''' <summary>
	''' This constructor never calls SetDefaults. Passing False leaves every column without a
	''' default, and passing True applies ForceDefaults instead. The record is marked new either
	''' way.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		' The schema is built first here too. Only the defaults step differs from the
		' parameterless constructor.
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		' MarkNew runs whichever branch was taken. A Save on a record made here therefore follows
		' the same path as one made with the parameterless constructor.
		MarkNew()
	End Sub

	''' <summary>
	''' Defaults are applied through this wrapper only in the parameterless, key and column-value
	''' constructors. The Boolean constructor skips it.
	''' </summary>
	Private Sub InitSetDefaults()
		' SetDefaults is inherited from the ActiveRecord base. Three constructors reach it only
		' through this wrapper, so changing how defaults are applied means editing one body.
		SetDefaults()
	End Sub

	''' <summary>
	''' This constructor loads an existing row by primary key. Unlike the first two constructors it
	''' does not call MarkNew; the record's state after loading comes from LoadByKey.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		' LoadByKey looks the row up through the primary key, which is declared only once
		' GetTableSchema has run. The schema step must therefore precede the load.
		SetSQLProps()
		' Defaults are applied before the load. Any column that the loaded row fills replaces
		' them.
		InitSetDefaults()
		' keyID is typed Object and passed on unchanged. The key column is declared Int32, so an
		' Integer such as 42 is the value that matches a stored PK_GuiaVencimento of 42.
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' This constructor loads by a single column value. columnName should be one of the strings in
	''' Columns, so that it matches a column declared in the schema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		' Same schema-first order as the key constructor, because LoadByParam needs the column
		' named by columnName to exist in the schema.
		SetSQLProps()
		InitSetDefaults()
		' This class does not check columnName. Passing a Columns field such as
		' Columns.NumeroGuia, which holds "NumeroGuia", keeps the name in step with
		' GetTableSchema. If several rows share the value, LoadByParam decides which one fills the
		' record.
		LoadByParam(columnName, columnValue)
	End Sub

#End Region

	''' <summary>
	''' Every constructor calls this before applying defaults or loading a row, so the schema and
	''' its column metadata exist before any column value is touched.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		' The work happens in GetTableSchema. Being Protected Shared, this wrapper lets the shared
		' Schema property start schema setup without any instance existing.
		GetTableSchema()
	End Sub

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' The schema is built lazily on first access. CreateQuery and all the typed column accessors
    ''' go through this property, so they work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until the final assignment in GetTableSchema. This test is
            ' what turns the first read of Schema into a schema build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the build, every read returns the table held in BaseSchema, so queries and
            ' typed column accessors all see one column list.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The IsSchemaInitialized guard means the column list is built and registered only once.
    ''' BaseSchema is assigned only after all columns have been added, so the Schema property never
    ''' returns a partly filled table.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' IsSchemaInitialized is inherited. When it already reports True, the method skips the
        ' whole block and leaves BaseSchema and the provider registration as they are.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("GuiasVencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The collection starts empty, and the Columns.Add calls below fill it in order. That
            ' order alone gives each typed accessor its index.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            ' Table and schema name together identify dbo.GuiasVencimentos. Both strings must
            ' match the database object exactly.
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkGuiaVencimento As New TableSchema.TableColumn(tblSchema)
            ' This string must match Columns.Pk_GuiaVencimento exactly, because the properties
            ' find columns by that name.
            colvarPkGuiaVencimento.ColumnName = "PK_GuiaVencimento"
            ' Int32 matches the Integer type of the Pk_GuiaVencimento property and of Update's key
            ' argument.
            colvarPkGuiaVencimento.DataType = DbType.Int32
            ' Every non-text column in this table has MaxLength 0. Only the five AnsiString
            ' columns carry a real bound: 255 for four of them and 100 for TipoRendimentoIRS.
            colvarPkGuiaVencimento.MaxLength = 0
            ' The database generates this key on insert. Insert therefore never assigns it, and
            ' Update must always supply it.
            colvarPkGuiaVencimento.AutoIncrement = True
            ' The primary key is the only column declared not nullable. Every other column accepts
            ' NULL, which is why each value-typed property has a HasValue companion.
            colvarPkGuiaVencimento.IsNullable = False
            ' Of the 33 columns, this is the only one marked as primary key. It alone identifies
            ' the row for LoadByKey and for the Save made by Update.
            colvarPkGuiaVencimento.IsPrimaryKey = True
            colvarPkGuiaVencimento.IsForeignKey = False
            ' No column in this schema is declared read-only. Every property setter, the key's
            ' included, writes through SetColumnValue.
            colvarPkGuiaVencimento.IsReadOnly = False
            ' Added first, so it sits at index 0, the position Pk_GuiaVencimentoColumn reads.
            tblSchema.Columns.Add(colvarPkGuiaVencimento)

            ' FK_Escola is added second and becomes index 1, which Fk_EscolaColumn reads.
            Dim colvarFkEscola As New TableSchema.TableColumn(tblSchema)
            ' The database name is upper-case FK_Escola, while the property and the Columns field
            ' are spelled Fk_Escola. Only the string "FK_Escola" held in Columns reaches
            ' GetColumnValue and SetColumnValue.
            colvarFkEscola.ColumnName = "FK_Escola"
            ' The property reads this Int32 through Integer?, which is how Fk_EscolaHasValue can
            ' see NULL.
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            ' None of the FK_ columns is declared as a foreign key. The schema carries no relation
            ' to other tables, so loading a row never pulls in the school, discount or
            ' staff-discount records.
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkEscola)

            ' AnoCivil becomes index 2. It is a nullable Int32, so the AnoCivil property reads
            ' NULL as 0.
            Dim colvarAnoCivil As New TableSchema.TableColumn(tblSchema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            tblSchema.Columns.Add(colvarAnoCivil)

            ' FonteFinanciamento becomes index 3. It is declared Int32, not text, so its property
            ' and the Insert and Update arguments are Integer.
            Dim colvarFonteFinanciamento As New TableSchema.TableColumn(tblSchema)
            colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
            colvarFonteFinanciamento.DataType = DbType.Int32
            colvarFonteFinanciamento.MaxLength = 0
            colvarFonteFinanciamento.AutoIncrement = False
            colvarFonteFinanciamento.IsNullable = True
            colvarFonteFinanciamento.IsPrimaryKey = False
            colvarFonteFinanciamento.IsForeignKey = False
            colvarFonteFinanciamento.IsReadOnly = False
            tblSchema.Columns.Add(colvarFonteFinanciamento)

            ' FK_Desconto becomes index 4 and is declared exactly like FK_Escola: Int32, nullable,
            ' and not marked as a foreign key.
            Dim colvarFkDesconto As New TableSchema.TableColumn(tblSchema)
            colvarFkDesconto.ColumnName = "FK_Desconto"
            colvarFkDesconto.DataType = DbType.Int32
            colvarFkDesconto.MaxLength = 0
            colvarFkDesconto.AutoIncrement = False
            colvarFkDesconto.IsNullable = True
            colvarFkDesconto.IsPrimaryKey = False
            colvarFkDesconto.IsForeignKey = False
            colvarFkDesconto.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkDesconto)

            ' Descricao becomes index 5 and is the first of the five AnsiString columns.
            Dim colvarDescricao As New TableSchema.TableColumn(tblSchema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString maps to non-Unicode text. MaxLength 255 is the declared bound for
            ' Descricao, CreatedBy, ModifiedBy and DeletedBy alike.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarDescricao)

            ' DataGuia becomes index 6 and is the first of five DateTime columns. The others are
            ' DataPagamento, CreatedOn, ModifiedOn and DeletedOn, and each property reads NULL as
            ' 1 January 1900.
            Dim colvarDataGuia As New TableSchema.TableColumn(tblSchema)
            colvarDataGuia.ColumnName = "DataGuia"
            colvarDataGuia.DataType = DbType.DateTime
            colvarDataGuia.MaxLength = 0
            colvarDataGuia.AutoIncrement = False
            colvarDataGuia.IsNullable = True
            colvarDataGuia.IsPrimaryKey = False
            colvarDataGuia.IsForeignKey = False
            colvarDataGuia.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataGuia)

            ' NumeroGuia becomes index 7. Being Int32 behind an Integer property, it holds values
            ' from -2147483648 to 2147483647.
            Dim colvarNumeroGuia As New TableSchema.TableColumn(tblSchema)
            colvarNumeroGuia.ColumnName = "NumeroGuia"
            colvarNumeroGuia.DataType = DbType.Int32
            colvarNumeroGuia.MaxLength = 0
            colvarNumeroGuia.AutoIncrement = False
            colvarNumeroGuia.IsNullable = True
            colvarNumeroGuia.IsPrimaryKey = False
            colvarNumeroGuia.IsForeignKey = False
            colvarNumeroGuia.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroGuia)

            ' Valor becomes index 8 and is the first Double column. The twelve FF columns at
            ' indexes 16 to 27 are declared the same way.
            Dim colvarValor As New TableSchema.TableColumn(tblSchema)
            colvarValor.ColumnName = "Valor"
            ' The amounts are stored as binary floating point, so sums can carry rounding error.
            ' For example, 0.1 + 0.2 gives 0.30000000000000004, not 0.3. The same applies to every
            ' FF amount column below.
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            tblSchema.Columns.Add(colvarValor)

            ' DataPagamento becomes index 9. Only DataPagamentoHasValue tells an unset
            ' DataPagamento from a stored 1900-01-01.
            Dim colvarDataPagamento As New TableSchema.TableColumn(tblSchema)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.DateTime
            colvarDataPagamento.MaxLength = 0
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataPagamento)

            ' RegistoManual becomes index 10 and is the only Boolean column. Its property is
            ' therefore the only one that reads NULL as False.
            Dim colvarRegistoManual As New TableSchema.TableColumn(tblSchema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            tblSchema.Columns.Add(colvarRegistoManual)

            ' CreatedOn becomes index 11. In this schema it is an ordinary nullable DateTime, and
            ' Insert and Update write it from their arguments like any other column.
            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            ' CreatedBy becomes index 12, an AnsiString bounded at 255.
            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            ' ModifiedOn becomes index 13 and is declared like CreatedOn.
            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            ' ModifiedBy becomes index 14 and is declared like CreatedBy.
            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' MesAdicional becomes index 15, the last column before the twelve FF amount columns
            ' begin.
            Dim colvarMesAdicional As New TableSchema.TableColumn(tblSchema)
            colvarMesAdicional.ColumnName = "MesAdicional"
            colvarMesAdicional.DataType = DbType.Int32
            colvarMesAdicional.MaxLength = 0
            colvarMesAdicional.AutoIncrement = False
            colvarMesAdicional.IsNullable = True
            colvarMesAdicional.IsPrimaryKey = False
            colvarMesAdicional.IsForeignKey = False
            colvarMesAdicional.IsReadOnly = False
            tblSchema.Columns.Add(colvarMesAdicional)

            ' Four funding source codes each appear in three column groups: plain, _D and _ND.
            ' That gives twelve Double columns, at schema positions 16 through 27. Adding a code
            ' means adding three columns and keeping the typed accessor indexes in step.
            Dim colvarFF111Valor As New TableSchema.TableColumn(tblSchema)
            ' FF111Valor becomes index 16. Within each group the order is 111, 242, 123, 153, and
            ' the typed accessors follow this order, not numeric order.
            colvarFF111Valor.ColumnName = "FF111Valor"
            colvarFF111Valor.DataType = DbType.Double
            colvarFF111Valor.MaxLength = 0
            colvarFF111Valor.AutoIncrement = False
            colvarFF111Valor.IsNullable = True
            colvarFF111Valor.IsPrimaryKey = False
            colvarFF111Valor.IsForeignKey = False
            colvarFF111Valor.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF111Valor)

            ' FF242Valor becomes index 17.
            Dim colvarFF242Valor As New TableSchema.TableColumn(tblSchema)
            colvarFF242Valor.ColumnName = "FF242Valor"
            colvarFF242Valor.DataType = DbType.Double
            colvarFF242Valor.MaxLength = 0
            colvarFF242Valor.AutoIncrement = False
            colvarFF242Valor.IsNullable = True
            colvarFF242Valor.IsPrimaryKey = False
            colvarFF242Valor.IsForeignKey = False
            colvarFF242Valor.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF242Valor)

            ' FF123Valor becomes index 18, after FF242Valor. Sorting the group numerically would
            ' swap indexes 17 and 18 and put FF242ValorColumn and FF123ValorColumn on each other's
            ' columns.
            Dim colvarFF123Valor As New TableSchema.TableColumn(tblSchema)
            colvarFF123Valor.ColumnName = "FF123Valor"
            colvarFF123Valor.DataType = DbType.Double
            colvarFF123Valor.MaxLength = 0
            colvarFF123Valor.AutoIncrement = False
            colvarFF123Valor.IsNullable = True
            colvarFF123Valor.IsPrimaryKey = False
            colvarFF123Valor.IsForeignKey = False
            colvarFF123Valor.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF123Valor)

            ' FF153Valor becomes index 19 and closes the plain group.
            Dim colvarFF153Valor As New TableSchema.TableColumn(tblSchema)
            colvarFF153Valor.ColumnName = "FF153Valor"
            colvarFF153Valor.DataType = DbType.Double
            colvarFF153Valor.MaxLength = 0
            colvarFF153Valor.AutoIncrement = False
            colvarFF153Valor.IsNullable = True
            colvarFF153Valor.IsPrimaryKey = False
            colvarFF153Valor.IsForeignKey = False
            colvarFF153Valor.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF153Valor)

            ' The _D group starts at index 20 with FF111Valor_D and repeats the 111, 242, 123, 153
            ' order.
            Dim colvarFF111Valor_D As New TableSchema.TableColumn(tblSchema)
            colvarFF111Valor_D.ColumnName = "FF111Valor_D"
            colvarFF111Valor_D.DataType = DbType.Double
            colvarFF111Valor_D.MaxLength = 0
            colvarFF111Valor_D.AutoIncrement = False
            colvarFF111Valor_D.IsNullable = True
            colvarFF111Valor_D.IsPrimaryKey = False
            colvarFF111Valor_D.IsForeignKey = False
            colvarFF111Valor_D.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF111Valor_D)

            ' FF242Valor_D becomes index 21.
            Dim colvarFF242Valor_D As New TableSchema.TableColumn(tblSchema)
            colvarFF242Valor_D.ColumnName = "FF242Valor_D"
            colvarFF242Valor_D.DataType = DbType.Double
            colvarFF242Valor_D.MaxLength = 0
            colvarFF242Valor_D.AutoIncrement = False
            colvarFF242Valor_D.IsNullable = True
            colvarFF242Valor_D.IsPrimaryKey = False
            colvarFF242Valor_D.IsForeignKey = False
            colvarFF242Valor_D.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF242Valor_D)

            ' FF123Valor_D becomes index 22.
            Dim colvarFF123Valor_D As New TableSchema.TableColumn(tblSchema)
            colvarFF123Valor_D.ColumnName = "FF123Valor_D"
            colvarFF123Valor_D.DataType = DbType.Double
            colvarFF123Valor_D.MaxLength = 0
            colvarFF123Valor_D.AutoIncrement = False
            colvarFF123Valor_D.IsNullable = True
            colvarFF123Valor_D.IsPrimaryKey = False
            colvarFF123Valor_D.IsForeignKey = False
            colvarFF123Valor_D.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF123Valor_D)

            ' FF153Valor_D becomes index 23 and closes the _D group.
            Dim colvarFF153Valor_D As New TableSchema.TableColumn(tblSchema)
            colvarFF153Valor_D.ColumnName = "FF153Valor_D"
            colvarFF153Valor_D.DataType = DbType.Double
            colvarFF153Valor_D.MaxLength = 0
            colvarFF153Valor_D.AutoIncrement = False
            colvarFF153Valor_D.IsNullable = True
            colvarFF153Valor_D.IsPrimaryKey = False
            colvarFF153Valor_D.IsForeignKey = False
            colvarFF153Valor_D.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF153Valor_D)

            ' The _ND group starts at index 24. The local variable is spelled _Nd, but only the
            ' ColumnName on the next line reaches the database, and that string ends in upper-case
            ' _ND.
            Dim colvarFF111Valor_Nd As New TableSchema.TableColumn(tblSchema)
            colvarFF111Valor_Nd.ColumnName = "FF111Valor_ND"
            colvarFF111Valor_Nd.DataType = DbType.Double
            colvarFF111Valor_Nd.MaxLength = 0
            colvarFF111Valor_Nd.AutoIncrement = False
            colvarFF111Valor_Nd.IsNullable = True
            colvarFF111Valor_Nd.IsPrimaryKey = False
            colvarFF111Valor_Nd.IsForeignKey = False
            colvarFF111Valor_Nd.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF111Valor_Nd)

            ' FF242Valor_ND becomes index 25.
            Dim colvarFF242Valor_Nd As New TableSchema.TableColumn(tblSchema)
            colvarFF242Valor_Nd.ColumnName = "FF242Valor_ND"
            colvarFF242Valor_Nd.DataType = DbType.Double
            colvarFF242Valor_Nd.MaxLength = 0
            colvarFF242Valor_Nd.AutoIncrement = False
            colvarFF242Valor_Nd.IsNullable = True
            colvarFF242Valor_Nd.IsPrimaryKey = False
            colvarFF242Valor_Nd.IsForeignKey = False
            colvarFF242Valor_Nd.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF242Valor_Nd)

            ' FF123Valor_ND becomes index 26.
            Dim colvarFF123Valor_Nd As New TableSchema.TableColumn(tblSchema)
            colvarFF123Valor_Nd.ColumnName = "FF123Valor_ND"
            colvarFF123Valor_Nd.DataType = DbType.Double
            colvarFF123Valor_Nd.MaxLength = 0
            colvarFF123Valor_Nd.AutoIncrement = False
            colvarFF123Valor_Nd.IsNullable = True
            colvarFF123Valor_Nd.IsPrimaryKey = False
            colvarFF123Valor_Nd.IsForeignKey = False
            colvarFF123Valor_Nd.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF123Valor_Nd)

            ' FF153Valor_ND becomes index 27, the last of the twelve Double columns added in this
            ' run.
            Dim colvarFF153Valor_Nd As New TableSchema.TableColumn(tblSchema)
            colvarFF153Valor_Nd.ColumnName = "FF153Valor_ND"
            colvarFF153Valor_Nd.DataType = DbType.Double
            colvarFF153Valor_Nd.MaxLength = 0
            colvarFF153Valor_Nd.AutoIncrement = False
            colvarFF153Valor_Nd.IsNullable = True
            colvarFF153Valor_Nd.IsPrimaryKey = False
            colvarFF153Valor_Nd.IsForeignKey = False
            colvarFF153Valor_Nd.IsReadOnly = False
            tblSchema.Columns.Add(colvarFF153Valor_Nd)

            ' This is an ordinary nullable Int32 column. Like the other integers, it reads as 0
            ' when NULL.
            Dim colvarGuiaExportadaIGEFENoMes As New TableSchema.TableColumn(tblSchema)
            colvarGuiaExportadaIGEFENoMes.ColumnName = "GuiaExportadaIGEFENoMes"
            colvarGuiaExportadaIGEFENoMes.DataType = DbType.Int32
            colvarGuiaExportadaIGEFENoMes.MaxLength = 0
            colvarGuiaExportadaIGEFENoMes.AutoIncrement = False
            colvarGuiaExportadaIGEFENoMes.IsNullable = True
            colvarGuiaExportadaIGEFENoMes.IsPrimaryKey = False
            colvarGuiaExportadaIGEFENoMes.IsForeignKey = False
            colvarGuiaExportadaIGEFENoMes.IsReadOnly = False
            ' Added directly after the FF groups, so it takes index 28.
            tblSchema.Columns.Add(colvarGuiaExportadaIGEFENoMes)

            ' DeletedOn becomes index 29. It is declared like CreatedOn and ModifiedOn, as a
            ' nullable DateTime.
            Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            ' DeletedBy becomes index 30, an AnsiString bounded at 255.
            Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 255
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)

            ' TipoRendimentoIRS becomes index 31.
            Dim colvarTipoRendimentoIRS As New TableSchema.TableColumn(tblSchema)
            colvarTipoRendimentoIRS.ColumnName = "TipoRendimentoIRS"
            colvarTipoRendimentoIRS.DataType = DbType.AnsiString
            ' TipoRendimentoIRS is declared with a 100-character bound, shorter than the 255 of
            ' the other text columns.
            colvarTipoRendimentoIRS.MaxLength = 100
            colvarTipoRendimentoIRS.AutoIncrement = False
            colvarTipoRendimentoIRS.IsNullable = True
            colvarTipoRendimentoIRS.IsPrimaryKey = False
            colvarTipoRendimentoIRS.IsForeignKey = False
            colvarTipoRendimentoIRS.IsReadOnly = False
            tblSchema.Columns.Add(colvarTipoRendimentoIRS)

            ' FK_Pessoal_Desconto becomes index 32 and is the last column. Adding a new column
            ' after it leaves every existing typed accessor index unchanged.
            Dim colvarFkPessoalDesconto As New TableSchema.TableColumn(tblSchema)
            colvarFkPessoalDesconto.ColumnName = "FK_Pessoal_Desconto"
            colvarFkPessoalDesconto.DataType = DbType.Int32
            colvarFkPessoalDesconto.MaxLength = 0
            colvarFkPessoalDesconto.AutoIncrement = False
            colvarFkPessoalDesconto.IsNullable = True
            colvarFkPessoalDesconto.IsPrimaryKey = False
            colvarFkPessoalDesconto.IsForeignKey = False
            colvarFkPessoalDesconto.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkPessoalDesconto)

            ' From here on, the Nothing test in Schema fails, and Schema returns this table
            ' directly. The provider registration that follows is handed the same table object.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("GuiasVencimentos", tblSchema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' The query is built on the shared Schema property, which creates the schema if no instance
    ''' has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call builds a new Query object over the shared schema, so conditions added to one
        ' query stay with that query and do not appear in the next call's result.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The XmlAttribute names fix the XML format of this record. Every HasValue companion is marked
    ''' XmlIgnore, so serialized XML cannot carry NULL. A NULL AnoCivil, for example, is written as
    ''' 0 and read back as a stored 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Pk_GuiaVencimento")> _
    Public Property Pk_GuiaVencimento() As Integer
        Get
            ' The key column is declared not nullable and auto-increment, so this getter has no
            ' NULL fallback and no HasValue companion, unlike the other value-typed properties.
            Return GetColumnValue(Of Integer)(Columns.Pk_GuiaVencimento)
        End Get
        Set(ByVal value As Integer)
            ' Update pairs this assignment with IsNew = False. The key value selects which row
            ' changes, and IsNew selects update over insert.
            SetColumnValue(Columns.Pk_GuiaVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is named Fk_Escola, while the database column is FK_Escola. XML uses the
    ''' attribute name, and the database uses the Columns string.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_Escola")> _
      Public Property Fk_Escola() As Integer
        Get
            ' A NULL FK_Escola reads as 0, exactly like a stored 0; use Fk_EscolaHasValue to tell
            ' them apart. Reading a NULL through this getter and passing the result to Update
            ' stores a real 0 in place of NULL.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer, 0 included, is stored as a real value. After this setter runs,
            ' Fk_EscolaHasValue reads True.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' This property is not serialized. Setting it to False writes NULL. Setting it to True writes
    ''' 0 only when the column is NULL, and leaves any existing value alone. Because 0 is also what
    ''' the getter returns for NULL, Fk_Escola reads 0 both before and after setting True on a NULL
    ''' column; only this flag changes.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' The test reads through Integer? because that is the only way to see NULL. The
            ' Fk_Escola getter has already turned NULL into 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The local named isNullable simply holds the requested state: True means the column
            ' should hold a value, and False means it should be NULL.
            Dim isNullable As Boolean = value
            ' hasValue matters only when True is requested. It decides whether the column needs a
            ' placeholder.
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing
            If Not isNullable Then
                ' The column is cleared to NULL even when it held a value, so setting False
                ' discards that value.
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf isNullable And Not hasValue Then
                ' This is reached only when True is requested on a NULL column. Example: a NULL
                ' FK_Escola with True requested stores 0, while the same request on a column
                ' holding 7 falls through both branches and leaves 7.
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter applies no range check, so any Integer, negative values included, reaches the
    ''' AnoCivil column.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("AnoCivil")> _
      Public Property AnoCivil() As Integer
        Get
            ' A NULL AnoCivil arrives here as an empty Integer?, and the test below turns it into
            ' 0.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writing 0 stores a real 0. AnoCivilHasValue then reads True, although AnoCivil reads
            ' the same 0 it returns for NULL.
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            ' The result is True whenever the column holds any value, 0 included.
            If GetColumnValue(Of Integer?)(Columns.AnoCivil) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Three cases follow: False clears the column to NULL, True on NULL writes 0, and True
            ' on a stored value changes nothing. A stored 2020 stays 2020 when True is set, and
            ' becomes NULL when False is set.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.AnoCivil) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' FonteFinanciamento has the same shape as AnoCivil: an Integer property, with its nullability
    ''' carried by FonteFinanciamentoHasValue.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("FonteFinanciamento")> _
      Public Property FonteFinanciamento() As Integer
        Get
            ' The column is read as Integer? so that NULL can be caught here before it reaches the
            ' Integer return type.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' This stores the given Integer as is. Nothing here limits it to any set of codes.
            SetColumnValue(Columns.FonteFinanciamento, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FonteFinanciamentoHasValue() As Boolean
        Get
            ' This reports NULL as False and any stored number, 0 included, as True.
            If GetColumnValue(Of Integer?)(Columns.FonteFinanciamento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False discards a stored value. Setting True fills only a NULL, with 0, and
            ' leaves any existing number untouched.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FonteFinanciamento, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FonteFinanciamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Desconto is spelled with lower-case k in the property and XML, and upper-case in the
    ''' column string "FK_Desconto".
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_Desconto")> _
      Public Property Fk_Desconto() As Integer
        Get
            ' A NULL FK_Desconto becomes 0 through the test below, the same result a stored 0
            ' gives.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Desconto)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Because the column is not declared as a foreign key, this setter stores any Integer
            ' without looking anything up.
            SetColumnValue(Columns.Fk_Desconto, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_DescontoHasValue() As Boolean
        Get
            ' Fk_DescontoHasValue is the only member that separates a NULL FK_Desconto from a
            ' stored 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_Desconto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The rule is the same as for Fk_Escola: False writes NULL, True on NULL writes 0, and
            ' True on a value leaves it.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Desconto) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.Fk_Desconto, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.Fk_Desconto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion and no substitute default, unlike the value-typed
    ''' columns. The same holds for CreatedBy, ModifiedBy, DeletedBy and TipoRendimentoIRS.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Descricao")> _
      Public Property Descricao() As String
        Get
            ' No substitute value is supplied, so what GetColumnValue returns for this column is
            ' passed straight to the caller.
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            ' The setter neither trims nor checks length. A value longer than the 255 declared for
            ' Descricao is passed on unchanged.
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' DataGuia is serialized as an XML attribute from the getter's result, so an unset DataGuia is
    ''' written as the 1900-01-01 sentinel date.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DataGuia")> _
      Public Property DataGuia() As DateTime
        Get
            ' A NULL DataGuia reads as 1 January 1900. That cannot be told apart from a stored
            ' 1900-01-01; only DataGuiaHasValue distinguishes them.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataGuia)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as a value. Writing New DateTime(1900, 1, 1) makes the column
            ' non-NULL while DataGuia still reads as it did when NULL.
            SetColumnValue(Columns.DataGuia, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DataGuiaHasValue() As Boolean
        Get
            ' The column is read as DateTime? here, because the DataGuia getter has already
            ' replaced NULL with the sentinel.
            If GetColumnValue(Of DateTime?)(Columns.DataGuia) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim isNullable As Boolean = value
            ' hasValue decides whether True needs to write the sentinel. With False it plays no
            ' part.
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.DataGuia) IsNot Nothing
            If Not isNullable Then
                ' Setting False discards any stored date, not only the sentinel.
                SetColumnValue(Columns.DataGuia, Nothing)
            ElseIf isNullable And Not hasValue Then
                ' Setting True on a NULL date stores 1900-01-01. This is the same sentinel the
                ' getter already returned, so DataGuia reads the same before and after, and only
                ' DataGuiaHasValue flips.
                SetColumnValue(Columns.DataGuia, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' NumeroGuia follows the Integer pattern: 0 for NULL, with NumeroGuiaHasValue telling the two
    ''' apart.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("NumeroGuia")> _
      Public Property NumeroGuia() As Integer
        Get
            ' A NULL NumeroGuia comes back as an empty Integer? and leaves the getter as 0.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroGuia)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Storing 0 here gives a row whose NumeroGuia reads 0 and whose NumeroGuiaHasValue
            ' reads True.
            SetColumnValue(Columns.NumeroGuia, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property NumeroGuiaHasValue() As Boolean
        Get
            ' This is True for any stored NumeroGuia, 0 included.
            If GetColumnValue(Of Integer?)(Columns.NumeroGuia) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills only a NULL with 0. A stored 15, for
            ' example, survives a True request unchanged.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.NumeroGuia) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.NumeroGuia, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.NumeroGuia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Valor is a Double property, so XML carries the full Double text of the amount, or 0 when the
    ''' column is NULL.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Valor")> _
      Public Property Valor() As Double
        Get
            ' The column is read as Double? so that NULL can be mapped to 0.0 below instead of
            ' reaching the Double return type.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.Valor)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given. No rounding to a fixed number of decimals happens in
            ' this class.
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ValorHasValue() As Boolean
        Get
            ' This tells a NULL Valor from a stored 0.0, which the Valor getter cannot.
            If GetColumnValue(Of Double?)(Columns.Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True on a NULL writes a placeholder. A stored 12.5
            ' stays 12.5 when True is set.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.Valor) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf isNullable And Not hasValue Then
                ' Valor is a Double, so setting True on a NULL column stores the Integer 0
                ' converted to 0.0. That is the same value the getter returns for NULL.
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DataPagamento follows the DateTime pattern shared by DataGuia, CreatedOn, ModifiedOn and
    ''' DeletedOn.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DataPagamento")> _
      Public Property DataPagamento() As DateTime
        Get
            ' The column is read as DateTime? so that NULL can be caught before it reaches the
            ' DateTime return type.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataPagamento)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime, including DateTime.MinValue, is written as a real value. Only
            ' DataPagamentoHasValue = False brings back NULL.
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DataPagamentoHasValue() As Boolean
        Get
            ' The test reads DateTime? because DataPagamento already maps NULL to 1900-01-01.
            If GetColumnValue(Of DateTime?)(Columns.DataPagamento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Three cases follow: False clears the column, True on NULL writes 1900-01-01, and
            ' True on a stored date keeps it.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.DataPagamento) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.DataPagamento, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.DataPagamento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' XML writes RegistoManual from the getter, so a NULL flag and a stored False produce the same
    ''' attribute value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("RegistoManual")> _
      Public Property RegistoManual() As Boolean
        Get
            ' A NULL RegistoManual reads as False, the same as a stored False. Use
            ' RegistoManualHasValue to tell them apart.
            Dim prop As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Both True and False are stored as real values. After either one,
            ' RegistoManualHasValue reads True.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            ' This is the only way to learn that RegistoManual is NULL rather than False.
            If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the flag to NULL. True fills only a NULL flag and leaves a stored True
            ' or False as it is.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Boolean?)(Columns.RegistoManual) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf isNullable And Not hasValue Then
                ' Setting True on a NULL flag stores False, which matches what the getter already
                ' returned.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn is serialized from the getter, so a NULL CreatedOn is written as 1900-01-01.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CreatedOn")> _
      Public Property CreatedOn() As DateTime
        Get
            ' The column is read as DateTime? so that NULL can be replaced by the sentinel below.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The given date is stored exactly as passed, with no conversion or check in this
            ' class.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' This distinguishes a NULL CreatedOn from a stored 1900-01-01.
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Requesting True on a NULL CreatedOn stores 1900-01-01. Requesting True on a stored
            ' date leaves that date in place.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy is a plain String property with no fallback. Its 255-character bound is declared
    ''' in the schema, not checked here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CreatedBy")> _
      Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' The value is stored as passed. Nothing here fills CreatedBy automatically.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' ModifiedOn follows the DateTime pattern, reading NULL as 1900-01-01.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("ModifiedOn")> _
      Public Property ModifiedOn() As DateTime
        Get
            ' The column is read as DateTime? so that NULL can be replaced by the sentinel below.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The given date is stored as is. Writing 1900-01-01 gives a non-NULL column that
            ' still reads like NULL.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' This is True for any stored ModifiedOn, the sentinel date included.
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True writes the sentinel only when the column is NULL.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is a plain String with no fallback, declared with the 255 bound.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("ModifiedBy")> _
      Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' MesAdicional is an Integer property that reads NULL as 0, with MesAdicionalHasValue to tell
    ''' the two apart.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("MesAdicional")> _
      Public Property MesAdicional() As Integer
        Get
            ' A NULL MesAdicional arrives as an empty Integer? and is returned as 0 below.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.MesAdicional)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' No range check is applied, so values such as 0, 13 or -1 are all stored as given.
            SetColumnValue(Columns.MesAdicional, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MesAdicionalHasValue() As Boolean
        Get
            ' This is True for any stored MesAdicional, 0 included.
            If GetColumnValue(Of Integer?)(Columns.MesAdicional) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills only a NULL with 0. A stored 3 stays 3 when
            ' True is set.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.MesAdicional) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.MesAdicional, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.MesAdicional, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each of the twelve FF properties has the same shape as Valor: a Double that reads NULL as
    ''' 0.0, plus a HasValue companion excluded from XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("FF111Valor")> _
      Public Property FF111Valor() As Double
        Get
            ' The column is read as Double? so that NULL becomes 0.0 below.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF111Valor)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The amount is stored exactly as given, and this setter does not touch any other FF
            ' column.
            SetColumnValue(Columns.FF111Valor, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF111ValorHasValue() As Boolean
        Get
            ' This is True for any stored FF111Valor, including 0.0.
            If GetColumnValue(Of Double?)(Columns.FF111Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears FF111Valor to NULL, and True writes the literal 0 only when the column
            ' is NULL.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF111Valor) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF111Valor, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF111Valor, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF242Valor")> _
      Public Property FF242Valor() As Double
        Get
            ' A NULL FF242Valor is returned as 0.0 by the test below, the same as a stored 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF242Valor)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Only FF242Valor is written. The _D and _ND columns for the same code are separate
            ' and keep their own values.
            SetColumnValue(Columns.FF242Valor, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF242ValorHasValue() As Boolean
        Get
            ' FF242ValorHasValue separates a NULL FF242Valor from a stored 0.0.
            If GetColumnValue(Of Double?)(Columns.FF242Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' A stored 80.25 survives a True request unchanged, and becomes NULL on a False
            ' request.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF242Valor) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF242Valor, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF242Valor, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF123Valor")> _
      Public Property FF123Valor() As Double
        Get
            ' A NULL FF123Valor reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF123Valor)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given. FF123Valor sits at schema index 18, between
            ' FF242Valor and FF153Valor.
            SetColumnValue(Columns.FF123Valor, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF123ValorHasValue() As Boolean
        Get
            ' This reports whether FF123Valor holds any value at all.
            If GetColumnValue(Of Double?)(Columns.FF123Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with the literal 0.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF123Valor) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF123Valor, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF123Valor, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF153Valor")> _
      Public Property FF153Valor() As Double
        Get
            ' A NULL FF153Valor reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF153Valor)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The amount is stored as given in the last column of the plain FF group.
            SetColumnValue(Columns.FF153Valor, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF153ValorHasValue() As Boolean
        Get
            ' This is True whenever FF153Valor holds a value, 0.0 included.
            If GetColumnValue(Of Double?)(Columns.FF153Valor) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The same three cases apply here as for the other FF columns: clear on False, fill a
            ' NULL on True, and keep a stored value.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF153Valor) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF153Valor, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF153Valor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The _D properties use the same XML attribute spelling as their column names, unlike the _Nd
    ''' ones.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("FF111Valor_D")> _
      Public Property FF111Valor_D() As Double
        Get
            ' A NULL FF111Valor_D reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF111Valor_D)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The amount is stored as given and is independent of FF111Valor and FF111Valor_ND.
            SetColumnValue(Columns.FF111Valor_D, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF111Valor_DHasValue() As Boolean
        Get
            ' This is True whenever FF111Valor_D holds a value.
            If GetColumnValue(Of Double?)(Columns.FF111Valor_D) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with the literal 0.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF111Valor_D) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF111Valor_D, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF111Valor_D, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF242Valor_D")> _
      Public Property FF242Valor_D() As Double
        Get
            ' A NULL FF242Valor_D reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF242Valor_D)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given at schema index 21.
            SetColumnValue(Columns.FF242Valor_D, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF242Valor_DHasValue() As Boolean
        Get
            ' This separates a NULL FF242Valor_D from a stored 0.0.
            If GetColumnValue(Of Double?)(Columns.FF242Valor_D) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' A stored 5.5 stays 5.5 on a True request and becomes NULL on a False request.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF242Valor_D) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF242Valor_D, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF242Valor_D, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF123Valor_D")> _
      Public Property FF123Valor_D() As Double
        Get
            ' A NULL FF123Valor_D reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF123Valor_D)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given at schema index 22.
            SetColumnValue(Columns.FF123Valor_D, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF123Valor_DHasValue() As Boolean
        Get
            ' This is True for any stored FF123Valor_D.
            If GetColumnValue(Of Double?)(Columns.FF123Valor_D) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with the literal 0.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF123Valor_D) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF123Valor_D, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF123Valor_D, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF153Valor_D")> _
      Public Property FF153Valor_D() As Double
        Get
            ' A NULL FF153Valor_D reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF153Valor_D)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given in the last column of the _D group.
            SetColumnValue(Columns.FF153Valor_D, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF153Valor_DHasValue() As Boolean
        Get
            ' This is True for any stored FF153Valor_D, 0.0 included.
            If GetColumnValue(Of Double?)(Columns.FF153Valor_D) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The same three-case rule applies as for every other FF HasValue setter.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF153Valor_D) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF153Valor_D, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF153Valor_D, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name here is "FF111Valor_Nd", while the database column is
    ''' "FF111Valor_ND". XML names are case-sensitive, so renaming either one alone changes the
    ''' serialized format without touching the other. The same applies to the other three _Nd
    ''' properties.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("FF111Valor_Nd")> _
      Public Property FF111Valor_Nd() As Double
        Get
            ' Columns.FF111Valor_Nd holds "FF111Valor_ND", so this read hits the upper-case
            ' column.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF111Valor_Nd)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The amount is stored as given and is independent of the plain and _D columns for
            ' code 111.
            SetColumnValue(Columns.FF111Valor_Nd, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF111Valor_NdHasValue() As Boolean
        Get
            ' This is True whenever FF111Valor_ND holds a value.
            If GetColumnValue(Of Double?)(Columns.FF111Valor_Nd) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with the literal 0.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF111Valor_Nd) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF111Valor_Nd, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF111Valor_Nd, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF242Valor_Nd")> _
      Public Property FF242Valor_Nd() As Double
        Get
            ' A NULL FF242Valor_ND reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF242Valor_Nd)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given at schema index 25.
            SetColumnValue(Columns.FF242Valor_Nd, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF242Valor_NdHasValue() As Boolean
        Get
            ' This separates a NULL FF242Valor_ND from a stored 0.0.
            If GetColumnValue(Of Double?)(Columns.FF242Valor_Nd) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' A stored 40 stays 40 on a True request and becomes NULL on a False request.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF242Valor_Nd) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF242Valor_Nd, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF242Valor_Nd, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF123Valor_Nd")> _
      Public Property FF123Valor_Nd() As Double
        Get
            ' A NULL FF123Valor_ND reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF123Valor_Nd)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given at schema index 26.
            SetColumnValue(Columns.FF123Valor_Nd, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF123Valor_NdHasValue() As Boolean
        Get
            ' This is True for any stored FF123Valor_ND.
            If GetColumnValue(Of Double?)(Columns.FF123Valor_Nd) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with the literal 0.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF123Valor_Nd) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF123Valor_Nd, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF123Valor_Nd, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("FF153Valor_Nd")> _
      Public Property FF153Valor_Nd() As Double
        Get
            ' A NULL FF153Valor_ND reads as 0.0.
            Dim prop As Double? = GetColumnValue(Of Double?)(Columns.FF153Valor_Nd)
            If Not prop.HasValue Then
                Return 0.0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The Double is stored as given at schema index 27, the last FF column.
            SetColumnValue(Columns.FF153Valor_Nd, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FF153Valor_NdHasValue() As Boolean
        Get
            ' This is True for any stored FF153Valor_ND, 0.0 included.
            If GetColumnValue(Of Double?)(Columns.FF153Valor_Nd) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The same three-case rule applies as for every other FF HasValue setter.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Double?)(Columns.FF153Valor_Nd) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.FF153Valor_Nd, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.FF153Valor_Nd, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("GuiaExportadaIGEFENoMes")> _
      Public Property GuiaExportadaIGEFENoMes() As Integer
        Get
            ' A NULL GuiaExportadaIGEFENoMes reads as 0, the same as a stored 0.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.GuiaExportadaIGEFENoMes)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is stored. This class does not restrict the value to 0 and 1 or to any
            ' other range.
            SetColumnValue(Columns.GuiaExportadaIGEFENoMes, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property GuiaExportadaIGEFENoMesHasValue() As Boolean
        Get
            ' This is the only way to tell a NULL GuiaExportadaIGEFENoMes from a stored 0.
            If GetColumnValue(Of Integer?)(Columns.GuiaExportadaIGEFENoMes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with 0 and leaves a stored value
            ' alone.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.GuiaExportadaIGEFENoMes) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.GuiaExportadaIGEFENoMes, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.GuiaExportadaIGEFENoMes, 0)
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("DeletedOn")> _
      Public Property DeletedOn() As DateTime
        Get
            ' A NULL DeletedOn reads as 1900-01-01, so a caller checking for deletion by date must
            ' use DeletedOnHasValue, not this value alone.
            Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as a real value, so after this setter runs, DeletedOnHasValue
            ' reads True.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            ' This is True whenever DeletedOn holds a date, the 1900-01-01 sentinel included.
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False is the only member of this class that returns DeletedOn to NULL.
            ' Insert and Update always write a date.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' DeletedBy is a plain String with no fallback and no HasValue companion.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DeletedBy")> _
      Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            ' The value is stored as given, and the 255 bound is not checked here.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' TipoRendimentoIRS is a plain String whose declared bound is 100, not 255.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("TipoRendimentoIRS")> _
      Public Property TipoRendimentoIRS() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRendimentoIRS)
        End Get
        Set(ByVal value As String)
            ' The setter passes the value through without checking its length against the
            ' 100-character bound.
            SetColumnValue(Columns.TipoRendimentoIRS, value)
        End Set
    End Property

    ''' <summary>
    ''' The property and XML use Fk_Pessoal_Desconto, while the column string is
    ''' "FK_Pessoal_Desconto".
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_Pessoal_Desconto")> _
      Public Property Fk_Pessoal_Desconto() As Integer
        Get
            ' A NULL FK_Pessoal_Desconto arrives as an empty Integer? and is returned as 0 below.
            Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal_Desconto)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Because the column is not declared as a foreign key, any Integer is stored without a
            ' lookup.
            SetColumnValue(Columns.Fk_Pessoal_Desconto, value)
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_Pessoal_DescontoHasValue() As Boolean
        Get
            ' This tells a NULL FK_Pessoal_Desconto from a stored 0.
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal_Desconto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills a NULL with 0. A stored 12 stays 12 on a
            ' True request.
            Dim isNullable As Boolean = value
            Dim hasValue As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal_Desconto) IsNot Nothing
            If Not isNullable Then
                SetColumnValue(Columns.Fk_Pessoal_Desconto, Nothing)
            ElseIf isNullable And Not hasValue Then
                SetColumnValue(Columns.Fk_Pessoal_Desconto, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Every typed column accessor reads the schema by position, not by name. The indexes hold only
    ''' while GetTableSchema adds columns in exactly this order: PK_GuiaVencimento is added first
    ''' and becomes index 0, and FK_Pessoal_Desconto is added thirty-third and becomes index 32.
    ''' Inserting, removing or reordering a column there shifts every accessor after that point onto
    ''' the wrong column, and nothing reports an error.
    ''' </summary>
    Public Shared ReadOnly Property Pk_GuiaVencimentoColumn() As TableSchema.TableColumn
        Get
            ' This is the primary key, the first column added in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property
    ''' <summary>
    ''' Index 1 is FK_Escola, the second Add in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    ''' <summary>
    ''' Index 2 is AnoCivil.
    ''' </summary>
    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    ''' <summary>
    ''' Index 3 is FonteFinanciamento.
    ''' </summary>
    Public Shared ReadOnly Property FonteFinanciamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    ''' <summary>
    ''' Index 4 is FK_Desconto.
    ''' </summary>
    Public Shared ReadOnly Property Fk_DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    ''' <summary>
    ''' Index 5 is Descricao, the first AnsiString column.
    ''' </summary>
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    ''' <summary>
    ''' Index 6 is DataGuia.
    ''' </summary>
    Public Shared ReadOnly Property DataGuiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    ''' <summary>
    ''' Index 7 is NumeroGuia.
    ''' </summary>
    Public Shared ReadOnly Property NumeroGuiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    ''' <summary>
    ''' Index 8 is Valor, the first Double column.
    ''' </summary>
    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    ''' <summary>
    ''' Index 9 is DataPagamento.
    ''' </summary>
    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    ''' <summary>
    ''' Index 10 is RegistoManual, the only Boolean column.
    ''' </summary>
    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    ''' <summary>
    ''' Index 11 is CreatedOn.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    ''' <summary>
    ''' Index 12 is CreatedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    ''' <summary>
    ''' Index 13 is ModifiedOn.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    ''' <summary>
    ''' Index 14 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    ''' <summary>
    ''' Index 15 is MesAdicional.
    ''' </summary>
    Public Shared ReadOnly Property MesAdicionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    ''' <summary>
    ''' Indexes 16 to 19 hold the plain FF group in the order 111, 242, 123, 153.
    ''' </summary>
    Public Shared ReadOnly Property FF111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property FF242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    ''' <summary>
    ''' Index 18 is FF123Valor, not FF153Valor, because the schema adds 123 before 153 and after
    ''' 242.
    ''' </summary>
    Public Shared ReadOnly Property FF123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property FF153ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    ''' <summary>
    ''' Indexes 20 to 23 hold the _D group in the same code order.
    ''' </summary>
    Public Shared ReadOnly Property FF111Valor_DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    Public Shared ReadOnly Property FF242Valor_DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property FF123Valor_DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property FF153Valor_DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    ''' <summary>
    ''' Indexes 24 to 27 hold the _ND group. This accessor reads the column named "FF111Valor_ND".
    ''' </summary>
    Public Shared ReadOnly Property FF111Valor_NdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    Public Shared ReadOnly Property FF242Valor_NdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    Public Shared ReadOnly Property FF123Valor_NdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property FF153Valor_NdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    ''' <summary>
    ''' Index 28 is GuiaExportadaIGEFENoMes, added right after the FF groups.
    ''' </summary>
    Public Shared ReadOnly Property GuiaExportadaIGEFENoMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    ''' <summary>
    ''' Index 29 is DeletedOn.
    ''' </summary>
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    ''' <summary>
    ''' Index 30 is DeletedBy.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    ''' <summary>
    ''' Index 31 is TipoRendimentoIRS.
    ''' </summary>
    Public Shared ReadOnly Property TipoRendimentoIRSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_Pessoal_DescontoColumn() As TableSchema.TableColumn
        Get
            ' This is the last of the 33 columns, index 32. A new column added at the end of
            ' GetTableSchema would take index 33.
            Return Schema.Columns(32)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These are the column names that every property getter and setter passes to GetColumnValue
    ''' and SetColumnValue. Each string must equal the ColumnName given in GetTableSchema. Several
    ''' field names differ in casing from their strings (Fk_Escola holds "FK_Escola", FF111Valor_Nd
    ''' holds "FF111Valor_ND"). The string is what reaches the record, not the field name.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. All the other
        ''' members are Shared, so removing x would stop this structure from compiling.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The value matches the schema's upper-case PK_ spelling, not the field name's Pk_.
        ''' </summary>
        Public Shared Pk_GuiaVencimento As String = "PK_GuiaVencimento"
        ''' <summary>
        ''' The field is Fk_Escola, but the string is "FK_Escola", which is the spelling the schema
        ''' declares.
        ''' </summary>
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared FonteFinanciamento As String = "FonteFinanciamento"
        ''' <summary>
        ''' This is another case where the casing differs: the field is Fk_Desconto and the string
        ''' is "FK_Desconto".
        ''' </summary>
        Public Shared Fk_Desconto As String = "FK_Desconto"
        Public Shared Descricao As String = "Descricao"
        Public Shared DataGuia As String = "DataGuia"
        Public Shared NumeroGuia As String = "NumeroGuia"
        Public Shared Valor As String = "Valor"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared MesAdicional As String = "MesAdicional"
        Public Shared FF111Valor As String = "FF111Valor"
        Public Shared FF242Valor As String = "FF242Valor"
        Public Shared FF123Valor As String = "FF123Valor"
        Public Shared FF153Valor As String = "FF153Valor"
        Public Shared FF111Valor_D As String = "FF111Valor_D"
        Public Shared FF242Valor_D As String = "FF242Valor_D"
        Public Shared FF123Valor_D As String = "FF123Valor_D"
        Public Shared FF153Valor_D As String = "FF153Valor_D"
        ''' <summary>
        ''' The four _Nd fields hold strings ending in _ND. Changing a string to _Nd would no longer
        ''' match the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Shared FF111Valor_Nd As String = "FF111Valor_ND"
        Public Shared FF242Valor_Nd As String = "FF242Valor_ND"
        Public Shared FF123Valor_Nd As String = "FF123Valor_ND"
        Public Shared FF153Valor_Nd As String = "FF153Valor_ND"
        Public Shared GuiaExportadaIGEFENoMes As String = "GuiaExportadaIGEFENoMes"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared TipoRendimentoIRS As String = "TipoRendimentoIRS"
        ''' <summary>
        ''' The field is Fk_Pessoal_Desconto, and the string is "FK_Pessoal_Desconto", matching the
        ''' column added last.
        ''' </summary>
        Public Shared Fk_Pessoal_Desconto As String = "FK_Pessoal_Desconto"

    End Structure

#End Region

#Region "Shared Factory methods"

    ''' <summary>
    ''' The arguments follow schema order without the key: varFk_Escola is column 1 and
    ''' varFk_Pessoal_Desconto is column 32, 32 arguments in all. They are positional, and many
    ''' share a type, so swapping two Double arguments such as varFF111Valor_D and varFF242Valor_D
    ''' still compiles and stores each amount in the other's column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFk_Desconto As Integer, ByVal varDescricao As String, ByVal varDataGuia As DateTime, ByVal varNumeroGuia As Integer, ByVal varValor As Double, ByVal varDataPagamento As DateTime, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMesAdicional As Integer, ByVal varFF111Valor As Double, ByVal varFF242Valor As Double, ByVal varFF123Valor As Double, ByVal varFF153Valor As Double, ByVal varFF111Valor_D As Double, ByVal varFF242Valor_D As Double, ByVal varFF123Valor_D As Double, ByVal varFF153Valor_D As Double, ByVal varFF111Valor_Nd As Double, ByVal varFF242Valor_Nd As Double, ByVal varFF123Valor_Nd As Double, ByVal varFF153Valor_Nd As Double, ByVal varGuiaExportadaIGEFENoMes As Integer, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varTipoRendimentoIRS As String, ByVal varFk_Pessoal_Desconto As Integer)
		' The key is left unset because the database assigns it, and the constructor has already
		' marked the object new, so Save inserts. Every value-typed argument is non-nullable. A
		' row created here therefore never gets NULL in a numeric, date or boolean column. Only
		' the five string arguments can carry Nothing.
		Dim item As New GuiasVencimento()

		' Each assignment goes through the typed property setter, so an argument of 0 becomes a
		' stored 0 and never NULL.
		item.Fk_Escola = varFk_Escola

		item.AnoCivil = varAnoCivil

		item.FonteFinanciamento = varFonteFinanciamento

		item.Fk_Desconto = varFk_Desconto

		' A Descricao of Nothing reaches the same SetColumnValue(..., Nothing) call the HasValue
		' setters use to clear a column, so it is saved as NULL.
		item.Descricao = varDescricao

		' A caller with no DataGuia still has to pass a date. Passing New DateTime(1900, 1, 1)
		' gives a row that reads like NULL through DataGuia but reports DataGuiaHasValue True.
		item.DataGuia = varDataGuia

		item.NumeroGuia = varNumeroGuia

		' Valor is stored as the Double given. For example, 1234.56 is written as that Double,
		' with no rounding step in between.
		item.Valor = varValor

		item.DataPagamento = varDataPagamento

		' The Boolean argument cannot express NULL, so every inserted row carries True or False in
		' RegistoManual.
		item.RegistoManual = varRegistoManual

		' CreatedOn and ModifiedOn are taken from the arguments as given. This method sets neither
		' of them to the current time itself.
		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		' MesAdicional is stored as given, with 0 stored as a real 0.
		item.MesAdicional = varMesAdicional

		' The twelve FF arguments are assigned group by group, in the same 111, 242, 123, 153
		' order the schema uses.
		item.FF111Valor = varFF111Valor

		item.FF242Valor = varFF242Valor

		item.FF123Valor = varFF123Valor

		item.FF153Valor = varFF153Valor

		item.FF111Valor_D = varFF111Valor_D

		item.FF242Valor_D = varFF242Valor_D

		item.FF123Valor_D = varFF123Valor_D

		item.FF153Valor_D = varFF153Valor_D

		item.FF111Valor_Nd = varFF111Valor_Nd

		item.FF242Valor_Nd = varFF242Valor_Nd

		item.FF123Valor_Nd = varFF123Valor_Nd

		item.FF153Valor_Nd = varFF153Valor_Nd

		' GuiaExportadaIGEFENoMes is stored as given, so an inserted row always has a non-NULL
		' value here.
		item.GuiaExportadaIGEFENoMes = varGuiaExportadaIGEFENoMes

		' DeletedOn cannot be Nothing here, so every inserted row gets a real DeletedOn value.
		' Passing New DateTime(1900, 1, 1) makes the getter return the same value it gives for
		' NULL, but DeletedOnHasValue will then read True.
		item.DeletedOn = varDeletedOn

		item.DeletedBy = varDeletedBy

		item.TipoRendimentoIRS = varTipoRendimentoIRS

		' The last column is written, and with it every non-key column has been assigned before
		' Save.
		item.Fk_Pessoal_Desconto = varFk_Pessoal_Desconto

		' Inside a web request, the request's user name is passed to Save. Outside one, for
		' example in a background thread, the name comes from the thread's current principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			' The identity name chosen here is handed to Save. What Save does with it is decided
			' by the ActiveRecord base.
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' This branch runs whenever there is no current HttpContext, and takes the name from
			' the thread's principal.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' The signature takes the key first and then the same 32 arguments as Insert, in the same
	''' order. A call written for Insert needs the key added at the front, not at the end.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_GuiaVencimento As Integer, ByVal varFk_Escola As Integer, ByVal varAnoCivil As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFk_Desconto As Integer, ByVal varDescricao As String, ByVal varDataGuia As DateTime, ByVal varNumeroGuia As Integer, ByVal varValor As Double, ByVal varDataPagamento As DateTime, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMesAdicional As Integer, ByVal varFF111Valor As Double, ByVal varFF242Valor As Double, ByVal varFF123Valor As Double, ByVal varFF153Valor As Double, ByVal varFF111Valor_D As Double, ByVal varFF242Valor_D As Double, ByVal varFF123Valor_D As Double, ByVal varFF153Valor_D As Double, ByVal varFF111Valor_Nd As Double, ByVal varFF242Valor_Nd As Double, ByVal varFF123Valor_Nd As Double, ByVal varFF153Valor_Nd As Double, ByVal varGuiaExportadaIGEFENoMes As Integer, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varTipoRendimentoIRS As String, ByVal varFk_Pessoal_Desconto As Integer)
		' The record comes from the parameterless constructor, so it starts with defaults and
		' marked new. The assignments below then replace every column.
		Dim item As New GuiasVencimento()

		' Update finds the row to change only through this key. Insert never sets it, because the
		' column is declared auto-increment.
		item.Pk_GuiaVencimento = varPk_GuiaVencimento

		' Every value-typed argument is non-nullable, so an update leaves a real value in
		' FK_Escola even where the row held NULL before.
		item.Fk_Escola = varFk_Escola

		item.AnoCivil = varAnoCivil

		item.FonteFinanciamento = varFonteFinanciamento

		item.Fk_Desconto = varFk_Desconto

		' A Descricao of Nothing is saved as NULL, which replaces any text the row held.
		item.Descricao = varDescricao

		' DataGuia is overwritten with the argument. A row whose DataGuia was NULL keeps NULL only
		' if the caller could pass NULL, and this signature cannot.
		item.DataGuia = varDataGuia

		item.NumeroGuia = varNumeroGuia

		' Valor is overwritten with the Double given. Passing 0.0 stores a real zero, not NULL.
		item.Valor = varValor

		item.DataPagamento = varDataPagamento

		' RegistoManual becomes True or False, never NULL, after any Update.
		item.RegistoManual = varRegistoManual

		' Passing anything other than the row's stored CreatedOn and CreatedBy replaces them,
		' because the record is built entirely from these arguments.
		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		' ModifiedOn is taken from the argument, so the caller supplies the modification time.
		item.ModifiedOn = varModifiedOn

		' ModifiedBy is taken from the argument as well, alongside the name passed to Save below.
		item.ModifiedBy = varModifiedBy

		item.MesAdicional = varMesAdicional

		' The twelve FF amounts are each overwritten from their own argument. An amount the caller
		' does not mean to change must be passed with its current value.
		item.FF111Valor = varFF111Valor

		item.FF242Valor = varFF242Valor

		item.FF123Valor = varFF123Valor

		item.FF153Valor = varFF153Valor

		item.FF111Valor_D = varFF111Valor_D

		item.FF242Valor_D = varFF242Valor_D

		item.FF123Valor_D = varFF123Valor_D

		item.FF153Valor_D = varFF153Valor_D

		item.FF111Valor_Nd = varFF111Valor_Nd

		item.FF242Valor_Nd = varFF242Valor_Nd

		item.FF123Valor_Nd = varFF123Valor_Nd

		item.FF153Valor_Nd = varFF153Valor_Nd

		' GuiaExportadaIGEFENoMes is replaced by the argument, even if the stored value differs.
		item.GuiaExportadaIGEFENoMes = varGuiaExportadaIGEFENoMes

		' DeletedOn cannot be Nothing here either, so an update always leaves a real date in this
		' column. A row that held NULL before the update ends up holding whatever date the caller
		' passed.
		item.DeletedOn = varDeletedOn

		' DeletedBy is replaced by the argument, so passing Nothing clears a stored name to NULL.
		item.DeletedBy = varDeletedBy

		' TipoRendimentoIRS is replaced by the argument, and a stored value is lost unless it is
		' passed back.
		item.TipoRendimentoIRS = varTipoRendimentoIRS

		' This is the last column assignment, so after it every non-key column holds an argument
		' value.
		item.Fk_Pessoal_Desconto = varFk_Pessoal_Desconto

		' The constructor marks every fresh object as new. Without clearing IsNew here, the Save
		' below would insert a second row instead of changing the row whose key is
		' Pk_GuiaVencimento. No existing row is loaded first, and the record is built only from
		' the arguments. The caller must therefore pass the current values of every field it means
		' to keep, including CreatedOn, CreatedBy, DeletedOn and DeletedBy.
		item.IsNew = False
		' The user name is chosen the same way as in Insert. The request user is used inside a web
		' request, and the thread principal is used otherwise.
		If System.Web.HttpContext.Current IsNot Nothing Then
			' Save runs with IsNew already False, so it takes the update path for the row whose
			' key was set above.
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' Outside a web request, the thread principal's name is used, exactly as in Insert.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#End Region

End Class
End Namespace
