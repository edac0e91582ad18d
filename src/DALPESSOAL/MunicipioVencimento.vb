' Maps one database table to a SubSonic ActiveRecord entity. A shared TableSchema is built once
' and registered with the named provider, and it describes 27 columns. Typed properties read and
' write those columns by the names held in the Columns structure, and two shared methods build and
' save whole rows for data-source binding. Every constructor calls SetSQLProps first, so the
' schema exists before any column is touched. Schema, CreateQuery and the typed column accessors
' all reuse that schema, and the accessors find columns by position. Each nullable value column
' appears as a plain value property paired with a HasValue property that reports and controls the
' database null.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class which wraps the MunicipioVencimento table.
	''' </summary>
	<Serializable()> _
	Public Class MunicipioVencimento
		Inherits ActiveRecord(Of MunicipioVencimento)
		#Region ".ctors and Default Settings"
		
        ''' <summary>
        ''' Builds an empty record for insertion. The schema is ensured first, then SetDefaults runs
        ''' through InitSetDefaults, and MarkNew flags the instance as new. Insert and Update both
        ''' start from this constructor.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. When
		''' useDatabaseDefaults is True it calls ForceDefaults instead; when False no default step
		''' runs at all. In both cases the record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		    SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
        End Sub

		''' <summary>
		''' Thin wrapper used by the parameterless, key and column/value constructors so they apply
		''' SetDefaults the same way; the useDatabaseDefaults constructor bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value, the PK_MunicipioVencimento column. The
		''' order is schema, then defaults, then LoadByKey, so the load runs after the defaults are
		''' in place. This constructor does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by an arbitrary column instead of the key. columnName is a database column name,
		''' such as the strings held in the Columns structure, and the defaults are set before
		''' LoadByParam runs, exactly as in the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		    SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Shared and called at the start of every constructor, and also by Schema while BaseSchema
		''' is still Nothing. The actual build and its run-once guard live in GetTableSchema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Lazy entry point for every shared consumer, namely CreateQuery and each ...Column
		''' accessor. The first read builds and registers the schema if no instance has done so yet;
		''' later reads return the cached BaseSchema.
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
		''' Builds the table description for this type. While IsSchemaInitialized is False it
		''' creates a TableSchema.Table for the SubSonicProviderGalmelioPessoal data service under
		''' schema dbo. It then appends the 27 column definitions in a fixed order, publishes the
		''' result in BaseSchema, and registers it with the same provider under the table name.
		''' </summary>
		Private Shared Sub GetTableSchema()
		    ' Every constructor passes through here, so this guard is what keeps later
		    ' constructions from rebuilding and re-registering the schema.
		    If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("MunicipioVencimento", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
			' Columns are appended, so each column's position in this collection is the order of
			' the Add calls below. The typed ...Column accessors read Schema.Columns(0) through
			' Schema.Columns(26) by exactly those positions.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_MunicipioVencimento As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 0 and the only column that is non-nullable, primary key and auto-increment.
			' Insert never assigns it and leaves the value to the database, while Update assigns
			' it to choose the row.
			colvarPk_MunicipioVencimento.ColumnName = "PK_MunicipioVencimento"
			colvarPk_MunicipioVencimento.DataType = DbType.Int32
			' MaxLength stays 0 for every numeric, Boolean and DateTime column in this schema;
			' only the AnsiString columns carry a length.
			colvarPk_MunicipioVencimento.MaxLength = 0
			colvarPk_MunicipioVencimento.AutoIncrement = true
			colvarPk_MunicipioVencimento.IsNullable = false
			colvarPk_MunicipioVencimento.IsPrimaryKey = true
			colvarPk_MunicipioVencimento.IsForeignKey = false
			colvarPk_MunicipioVencimento.IsReadOnly = false
			schema.Columns.Add(colvarPk_MunicipioVencimento)

			Dim colvarFk_MunicipioExpVencimento As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 1. Although its name reads like a key, it is declared nullable with
			' IsForeignKey False, so the schema records it as a plain Int32 column.
			colvarFk_MunicipioExpVencimento.ColumnName = "FK_MunicipioExpVencimento"
			colvarFk_MunicipioExpVencimento.DataType = DbType.Int32
			colvarFk_MunicipioExpVencimento.MaxLength = 0
			colvarFk_MunicipioExpVencimento.AutoIncrement = false
			colvarFk_MunicipioExpVencimento.IsNullable = true
			colvarFk_MunicipioExpVencimento.IsPrimaryKey = false
			colvarFk_MunicipioExpVencimento.IsForeignKey = false
			colvarFk_MunicipioExpVencimento.IsReadOnly = false
			schema.Columns.Add(colvarFk_MunicipioExpVencimento)
			
			Dim colvarFk_Pessoal As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 2, another nullable Int32 that is declared with IsForeignKey False. The
			' matching property pair is Fk_Pessoal and Fk_PessoalHasValue.
			colvarFk_Pessoal.ColumnName = "FK_Pessoal"
			colvarFk_Pessoal.DataType = DbType.Int32
			colvarFk_Pessoal.MaxLength = 0
			colvarFk_Pessoal.AutoIncrement = false
			colvarFk_Pessoal.IsNullable = true
			colvarFk_Pessoal.IsPrimaryKey = false
			colvarFk_Pessoal.IsForeignKey = false
			colvarFk_Pessoal.IsReadOnly = false
			schema.Columns.Add(colvarFk_Pessoal)
			
			Dim colvarNif As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 3, a nullable Int32 and not a string, so the property Nif is an Integer and
			' a null NIF reads as 0.
			colvarNif.ColumnName = "NIF"
			colvarNif.DataType = DbType.Int32
			colvarNif.MaxLength = 0
			colvarNif.AutoIncrement = false
			colvarNif.IsNullable = true
			colvarNif.IsPrimaryKey = false
			colvarNif.IsForeignKey = false
			colvarNif.IsReadOnly = false
			schema.Columns.Add(colvarNif)
			
			Dim colvarProcesso As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 4. DbType.AnsiString describes a non-Unicode string, and MaxLength gives
			' its declared size, 50 here.
			colvarProcesso.ColumnName = "Processo"
			colvarProcesso.DataType = DbType.AnsiString
			colvarProcesso.MaxLength = 50
			colvarProcesso.AutoIncrement = false
			colvarProcesso.IsNullable = true
			colvarProcesso.IsPrimaryKey = false
			colvarProcesso.IsForeignKey = false
			colvarProcesso.IsReadOnly = false
			schema.Columns.Add(colvarProcesso)
			
			Dim colvarNome As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Positions 5 to 7 (Nome, CategoriaProfissional, Vinculo) are all nullable AnsiString
			' columns of length 255.
			colvarNome.ColumnName = "Nome"
			colvarNome.DataType = DbType.AnsiString
			colvarNome.MaxLength = 255
			colvarNome.AutoIncrement = false
			colvarNome.IsNullable = true
			colvarNome.IsPrimaryKey = false
			colvarNome.IsForeignKey = false
			colvarNome.IsReadOnly = false
			schema.Columns.Add(colvarNome)
			
			Dim colvarCategoriaProfissional As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarCategoriaProfissional.ColumnName = "CategoriaProfissional"
			colvarCategoriaProfissional.DataType = DbType.AnsiString
			colvarCategoriaProfissional.MaxLength = 255
			colvarCategoriaProfissional.AutoIncrement = false
			colvarCategoriaProfissional.IsNullable = true
			colvarCategoriaProfissional.IsPrimaryKey = false
			colvarCategoriaProfissional.IsForeignKey = false
			colvarCategoriaProfissional.IsReadOnly = false
			schema.Columns.Add(colvarCategoriaProfissional)
			
			Dim colvarVinculo As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarVinculo.ColumnName = "Vinculo"
			colvarVinculo.DataType = DbType.AnsiString
			colvarVinculo.MaxLength = 255
			colvarVinculo.AutoIncrement = false
			colvarVinculo.IsNullable = true
			colvarVinculo.IsPrimaryKey = false
			colvarVinculo.IsForeignKey = false
			colvarVinculo.IsReadOnly = false
			schema.Columns.Add(colvarVinculo)
			
			Dim colvarIban As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 8. The database name is upper-case IBAN, and Columns.Iban holds that same
			' spelling so that property lookups match it.
			colvarIban.ColumnName = "IBAN"
			colvarIban.DataType = DbType.AnsiString
			colvarIban.MaxLength = 100
			colvarIban.AutoIncrement = false
			colvarIban.IsNullable = true
			colvarIban.IsPrimaryKey = false
			colvarIban.IsForeignKey = false
			colvarIban.IsReadOnly = false
			schema.Columns.Add(colvarIban)
			
			Dim colvarBicSwift As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 9, AnsiString of length 50.
			colvarBicSwift.ColumnName = "BicSwift"
			colvarBicSwift.DataType = DbType.AnsiString
			colvarBicSwift.MaxLength = 50
			colvarBicSwift.AutoIncrement = false
			colvarBicSwift.IsNullable = true
			colvarBicSwift.IsPrimaryKey = false
			colvarBicSwift.IsForeignKey = false
			colvarBicSwift.IsReadOnly = false
			schema.Columns.Add(colvarBicSwift)

			Dim colvarVencimentoBase As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 10, a nullable Double exposed as the Double property VencimentoBase
			' together with VencimentoBaseHasValue.
			colvarVencimentoBase.ColumnName = "VencimentoBase"
			colvarVencimentoBase.DataType = DbType.Double
			colvarVencimentoBase.MaxLength = 0
			colvarVencimentoBase.AutoIncrement = false
			colvarVencimentoBase.IsNullable = true
			colvarVencimentoBase.IsPrimaryKey = false
			colvarVencimentoBase.IsForeignKey = false
			colvarVencimentoBase.IsReadOnly = false
			schema.Columns.Add(colvarVencimentoBase)
			
			Dim colvarHorarioSemanal As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 11, also a nullable Double, with the same value and HasValue pair.
			colvarHorarioSemanal.ColumnName = "HorarioSemanal"
			colvarHorarioSemanal.DataType = DbType.Double
			colvarHorarioSemanal.MaxLength = 0
			colvarHorarioSemanal.AutoIncrement = false
			colvarHorarioSemanal.IsNullable = true
			colvarHorarioSemanal.IsPrimaryKey = false
			colvarHorarioSemanal.IsForeignKey = false
			colvarHorarioSemanal.IsReadOnly = false
			schema.Columns.Add(colvarHorarioSemanal)
			
			Dim colvarEstadoCivil As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 12, AnsiString of length 50.
			colvarEstadoCivil.ColumnName = "EstadoCivil"
			colvarEstadoCivil.DataType = DbType.AnsiString
			colvarEstadoCivil.MaxLength = 50
			colvarEstadoCivil.AutoIncrement = false
			colvarEstadoCivil.IsNullable = true
			colvarEstadoCivil.IsPrimaryKey = false
			colvarEstadoCivil.IsForeignKey = false
			colvarEstadoCivil.IsReadOnly = false
			schema.Columns.Add(colvarEstadoCivil)
			
			Dim colvarNumTitularesIRS As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Positions 13 and 14 are nullable Int32 counts, each with a HasValue companion
			' property.
			colvarNumTitularesIRS.ColumnName = "NumTitularesIRS"
			colvarNumTitularesIRS.DataType = DbType.Int32
			colvarNumTitularesIRS.MaxLength = 0
			colvarNumTitularesIRS.AutoIncrement = false
			colvarNumTitularesIRS.IsNullable = true
			colvarNumTitularesIRS.IsPrimaryKey = false
			colvarNumTitularesIRS.IsForeignKey = false
			colvarNumTitularesIRS.IsReadOnly = false
			schema.Columns.Add(colvarNumTitularesIRS)
			
			Dim colvarNumDependentesIRS As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarNumDependentesIRS.ColumnName = "NumDependentesIRS"
			colvarNumDependentesIRS.DataType = DbType.Int32
			colvarNumDependentesIRS.MaxLength = 0
			colvarNumDependentesIRS.AutoIncrement = false
			colvarNumDependentesIRS.IsNullable = true
			colvarNumDependentesIRS.IsPrimaryKey = false
			colvarNumDependentesIRS.IsForeignKey = false
			colvarNumDependentesIRS.IsReadOnly = false
			schema.Columns.Add(colvarNumDependentesIRS)
			
			Dim colvarDeclaranteDefecienteIRS As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 15, a nullable Boolean. Its HasValue setter fills a null with False rather
			' than 0.
			colvarDeclaranteDefecienteIRS.ColumnName = "DeclaranteDefecienteIRS"
			colvarDeclaranteDefecienteIRS.DataType = DbType.Boolean
			colvarDeclaranteDefecienteIRS.MaxLength = 0
			colvarDeclaranteDefecienteIRS.AutoIncrement = false
			colvarDeclaranteDefecienteIRS.IsNullable = true
			colvarDeclaranteDefecienteIRS.IsPrimaryKey = false
			colvarDeclaranteDefecienteIRS.IsForeignKey = false
			colvarDeclaranteDefecienteIRS.IsReadOnly = false
			schema.Columns.Add(colvarDeclaranteDefecienteIRS)
			
			Dim colvarTaxaFixaIRS As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 16, a nullable Double.
			colvarTaxaFixaIRS.ColumnName = "TaxaFixaIRS"
			colvarTaxaFixaIRS.DataType = DbType.Double
			colvarTaxaFixaIRS.MaxLength = 0
			colvarTaxaFixaIRS.AutoIncrement = false
			colvarTaxaFixaIRS.IsNullable = true
			colvarTaxaFixaIRS.IsPrimaryKey = false
			colvarTaxaFixaIRS.IsForeignKey = false
			colvarTaxaFixaIRS.IsReadOnly = false
			schema.Columns.Add(colvarTaxaFixaIRS)
			
			Dim colvarIsentoIRS As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Position 17, a nullable Boolean handled like position 15.
			colvarIsentoIRS.ColumnName = "IsentoIRS"
			colvarIsentoIRS.DataType = DbType.Boolean
			colvarIsentoIRS.MaxLength = 0
			colvarIsentoIRS.AutoIncrement = false
			colvarIsentoIRS.IsNullable = true
			colvarIsentoIRS.IsPrimaryKey = false
			colvarIsentoIRS.IsForeignKey = false
			colvarIsentoIRS.IsReadOnly = false
			schema.Columns.Add(colvarIsentoIRS)
			
			Dim colvarNumDiasSubsidioRefeicao As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' Positions 18 and 19 are nullable Int32 day counts.
			colvarNumDiasSubsidioRefeicao.ColumnName = "NumDiasSubsidioRefeicao"
			colvarNumDiasSubsidioRefeicao.DataType = DbType.Int32
			colvarNumDiasSubsidioRefeicao.MaxLength = 0
			colvarNumDiasSubsidioRefeicao.AutoIncrement = false
			colvarNumDiasSubsidioRefeicao.IsNullable = true
			colvarNumDiasSubsidioRefeicao.IsPrimaryKey = false
			colvarNumDiasSubsidioRefeicao.IsForeignKey = false
			colvarNumDiasSubsidioRefeicao.IsReadOnly = false
			schema.Columns.Add(colvarNumDiasSubsidioRefeicao)
			
			Dim colvarNumDiasAbonoFalhas As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarNumDiasAbonoFalhas.ColumnName = "NumDiasAbonoFalhas"
			colvarNumDiasAbonoFalhas.DataType = DbType.Int32
			colvarNumDiasAbonoFalhas.MaxLength = 0
			colvarNumDiasAbonoFalhas.AutoIncrement = false
			colvarNumDiasAbonoFalhas.IsNullable = true
			colvarNumDiasAbonoFalhas.IsPrimaryKey = false
			colvarNumDiasAbonoFalhas.IsForeignKey = false
			colvarNumDiasAbonoFalhas.IsReadOnly = false
			schema.Columns.Add(colvarNumDiasAbonoFalhas)

            Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            ' Positions 20 to 25 are the audit columns: three nullable DateTime columns, each
            ' followed by an AnsiString(250) name column.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = false
            colvarDeletedOn.IsNullable = true
            colvarDeletedOn.IsPrimaryKey = false
            colvarDeletedOn.IsForeignKey = false
            colvarDeletedOn.IsReadOnly = false
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = false
            colvarDeletedBy.IsNullable = true
            colvarDeletedBy.IsPrimaryKey = false
            colvarDeletedBy.IsForeignKey = false
            colvarDeletedBy.IsReadOnly = false
            schema.Columns.Add(colvarDeletedBy)

            Dim colvarNumeroFuncMunicipio As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            ' Added last, so it sits at position 26. Inserting a new column anywhere earlier in
            ' this sequence would shift this index and every later one, and each ...Column
            ' accessor would then return the wrong column.
            colvarNumeroFuncMunicipio.ColumnName = "NumeroFuncMunicipio"
            colvarNumeroFuncMunicipio.DataType = DbType.AnsiString
            colvarNumeroFuncMunicipio.MaxLength = 50
            colvarNumeroFuncMunicipio.AutoIncrement = false
            colvarNumeroFuncMunicipio.IsNullable = true
            colvarNumeroFuncMunicipio.IsPrimaryKey = false
            colvarNumeroFuncMunicipio.IsForeignKey = false
            colvarNumeroFuncMunicipio.IsReadOnly = false
            schema.Columns.Add(colvarNumeroFuncMunicipio)
									
			' BaseSchema is what the Schema property checks, and it is assigned only after all 27
			' columns are in place.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("MunicipioVencimento",schema)
			End If
		End Sub
		#End Region
		
		#Region "Querying"

        ''' <summary>
        ''' Reads Schema rather than BaseSchema, so calling it before any instance exists still
        ''' builds and registers the schema first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		#End Region
		
		#Region "Object Property Accessors"

		''' <summary>
		''' Read directly as Integer with no null check, consistent with the column being declared
		''' non-nullable.
		''' </summary>
		<XmlAttribute("Pk_MunicipioVencimento")> _
		Public Property Pk_MunicipioVencimento As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_MunicipioVencimento)
		End Get
		Set(value As Integer)
		 	SetColumnValue(Columns.Pk_MunicipioVencimento, value)
		End Set
		End Property

        ''' <summary>
        ''' The getter reads the column as Nullable(Of Integer) twice, once to test it and once to
        ''' return it. When the column is null, Return Nothing in an Integer property yields 0, so a
        ''' null reads exactly like a stored 0. Only Fk_MunicipioExpVencimentoHasValue tells the two
        ''' apart. The setter always writes an Integer, so it can never produce a null.
        ''' </summary>
        <XmlAttribute("Fk_MunicipioExpVencimento")> _
		Public Property Fk_MunicipioExpVencimento As Integer 
			Get
			' Returning the Nullable(Of Integer) from an Integer property relies on an implicit
			' conversion, which is only reached after HasValue has been checked.
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MunicipioExpVencimento).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MunicipioExpVencimento)
            Else
                Return Nothing
            End If 
			
		End Get
		Set(value As Integer)
		 	SetColumnValue(Columns.Fk_MunicipioExpVencimento, value)
		End Set
		End Property
		
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _
        Public Property Fk_MunicipioExpVencimentoHasValue As Boolean
            Get
                ' True exactly when the stored value is non-null. It is XmlIgnore, so XML output
                ' carries only the value attribute, where a null appears as 0.
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MunicipioExpVencimento).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Setting False writes Nothing into the column. Setting True acts only when the
                ' column is currently null, and then it writes 0; an existing value is kept.
                ' Example: on a null column, True makes it 0 and the property reads 0; True again
                ' leaves it 0; False returns it to Nothing.
                Dim testval As System.Nullable(Of Integer)
                testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MunicipioExpVencimento)
                If(Not value)
                    SetColumnValue(Columns.Fk_MunicipioExpVencimento, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.Fk_MunicipioExpVencimento, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal As Integer 
			Get
			' Same null-to-zero rule as the property above: a null FK_Pessoal and a stored 0 both
			' read as 0.
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            Else
                Return Nothing
            End If 
			
		End Get
		Set(value As Integer)
		 	SetColumnValue(Columns.Fk_Pessoal, value)
		End Set
		End Property
		
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The And in the ElseIf evaluates both operands. Because the If branch has already
                ' handled value = False, that branch effectively means that the column is
                ' currently null.
                Dim testval As System.Nullable(Of Integer)
                testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
                If(Not value)
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Nif")> _
		Public Property Nif As Integer 
			Get
			' Also reads null as 0, so a record whose NIF was never filled still returns a number.
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Nif).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Nif)
            Else
                Return Nothing
            End If 
			
		End Get
		Set(value As Integer)
		 	SetColumnValue(Columns.Nif, value)
		End Set
		End Property
		
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _
        Public Property NifHasValue As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Nif).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Assigning Nif always stores a value, so clearing the number takes NifHasValue =
                ' False. Setting NifHasValue = True on a null column stores 0; it does not bring
                ' back an earlier number.
                Dim testval As System.Nullable(Of Integer)
                testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Nif)
                If(Not value)
                    SetColumnValue(Columns.Nif, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.Nif, 0)
                End If
            End Set
        End Property
		
		<XmlAttribute("Processo")> _
		Public Property Processo As String 
			Get
				' String columns need no HasValue companion. The getter returns GetColumnValue(Of
				' String) as it is, and the setter passes the string straight through.
				Return GetColumnValue(Of String)(Columns.Processo)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.Processo, value)
		End Set
		End Property
		
		<XmlAttribute("Nome")> _
		Public Property Nome As String 
			Get
				' Pass-through for the 255-length Nome column. With XML serialization, a Nothing
				' string is left out of the attributes rather than written empty.
				Return GetColumnValue(Of String)(Columns.Nome)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.Nome, value)
		End Set
		End Property
		
		<XmlAttribute("CategoriaProfissional")> _
		Public Property CategoriaProfissional As String 
			Get
				' Pass-through to CategoriaProfissional; the attribute name matches the property
				' name.
				Return GetColumnValue(Of String)(Columns.CategoriaProfissional)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.CategoriaProfissional, value)
		End Set
		End Property
		
		<XmlAttribute("Vinculo")> _
		Public Property Vinculo As String 
			Get
				' Pass-through to Vinculo, the last of the three 255-length columns.
				Return GetColumnValue(Of String)(Columns.Vinculo)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.Vinculo, value)
		End Set
		End Property
		
		<XmlAttribute("Iban")> _
		Public Property Iban As String 
			Get
				' Goes through Columns.Iban, whose value "IBAN" is the database spelling, even
				' though the property is named Iban.
				Return GetColumnValue(Of String)(Columns.Iban)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.Iban, value)
		End Set
		End Property
		
		<XmlAttribute("BicSwift")> _
		Public Property BicSwift As String 
			Get
				' Pass-through to the 50-length BicSwift column.
				Return GetColumnValue(Of String)(Columns.BicSwift)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.BicSwift, value)
		End Set
		End Property
		
		<XmlAttribute("VencimentoBase")> _
		Public Property VencimentoBase As Double
			Get
            ' Double version of the same pattern. Return Nothing in a Double property gives 0.0,
            ' so a null reads as 0.
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBase).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBase)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Double)
			 SetColumnValue(Columns.VencimentoBase, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property VencimentoBaseHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBase).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' Example: on a null column, VencimentoBase reads 0 and VencimentoBaseHasValue
				' reads False. After VencimentoBaseHasValue = True, the column holds 0 and the two
				' reads give 0 and True.
				Dim testval As System.Nullable(Of Double)
				testval = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBase)
				If(Not value)
					SetColumnValue(Columns.VencimentoBase, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.VencimentoBase, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("HorarioSemanal")> _
		Public Property HorarioSemanal As Double
			Get
            ' Null reads as 0.0, just like VencimentoBase.
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Double)
			 SetColumnValue(Columns.HorarioSemanal, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property HorarioSemanalHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' False clears the column, and True on a null writes 0. If the column already
				' holds a value such as 37.5, True leaves it at 37.5.
				Dim testval As System.Nullable(Of Double)
				testval = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal)
				If(Not value)
					SetColumnValue(Columns.HorarioSemanal, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.HorarioSemanal, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("EstadoCivil")> _
		Public Property EstadoCivil As String 
			Get
				' Pass-through to the 50-length EstadoCivil column.
				Return GetColumnValue(Of String)(Columns.EstadoCivil)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.EstadoCivil, value)
		End Set
		End Property
		
		<XmlAttribute("NumTitularesIRS")> _
		Public Property NumTitularesIRS As Integer
			Get
            ' Null reads as 0, the same result as a stored count of zero.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumTitularesIRS).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumTitularesIRS)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Integer)
			 SetColumnValue(Columns.NumTitularesIRS, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property NumTitularesIRSHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumTitularesIRS).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' False writes Nothing; True on a null writes 0 and otherwise keeps the current
				' count.
				Dim testval As System.Nullable(Of Integer)
				testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumTitularesIRS)
				If(Not value)
					SetColumnValue(Columns.NumTitularesIRS, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.NumTitularesIRS, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumDependentesIRS")> _
		Public Property NumDependentesIRS As Integer
			Get
            ' Null reads as 0, like NumTitularesIRS.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDependentesIRS).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDependentesIRS)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Integer)
			 SetColumnValue(Columns.NumDependentesIRS, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property NumDependentesIRSHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDependentesIRS).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' Same clear-or-fill rule: False stores Nothing, and True fills only a null with
				' 0.
				Dim testval As System.Nullable(Of Integer)
				testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDependentesIRS)
				If(Not value)
					SetColumnValue(Columns.NumDependentesIRS, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.NumDependentesIRS, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("DeclaranteDefecienteIRS")> _
		Public Property DeclaranteDefecienteIRS As Boolean
			Get
            ' Boolean variant. Return Nothing in a Boolean property gives False, so a null and a
            ' stored False read the same.
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DeclaranteDefecienteIRS).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DeclaranteDefecienteIRS)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Boolean)
			 SetColumnValue(Columns.DeclaranteDefecienteIRS, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property DeclaranteDefecienteIRSHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DeclaranteDefecienteIRS).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' Clearing writes Nothing, and switching on over a null writes False, not True.
				' Setting this HasValue to True therefore never turns the flag itself on; it only
				' makes the stored value non-null.
				Dim testval As System.Nullable(Of Boolean)
				testval = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DeclaranteDefecienteIRS)
				If(Not value)
					SetColumnValue(Columns.DeclaranteDefecienteIRS, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.DeclaranteDefecienteIRS, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("TaxaFixaIRS")> _
		Public Property TaxaFixaIRS As Double
			Get
            ' Null reads as 0.0, the same as a stored rate of zero.
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaFixaIRS).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaFixaIRS)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Double)
			 SetColumnValue(Columns.TaxaFixaIRS, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property TaxaFixaIRSHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaFixaIRS).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' False clears the column, and True on a null stores 0.
				Dim testval As System.Nullable(Of Double)
				testval = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaFixaIRS)
				If(Not value)
					SetColumnValue(Columns.TaxaFixaIRS, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.TaxaFixaIRS, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("IsentoIRS")> _
		Public Property IsentoIRS As Boolean
			Get
            ' Null reads as False, the same as a stored False.
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.IsentoIRS).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.IsentoIRS)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Boolean)
			 SetColumnValue(Columns.IsentoIRS, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property IsentoIRSHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.IsentoIRS).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' As with DeclaranteDefecienteIRSHasValue, True on a null stores False, so
				' IsentoIRS still reads False afterwards.
				Dim testval As System.Nullable(Of Boolean)
				testval = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.IsentoIRS)
				If(Not value)
					SetColumnValue(Columns.IsentoIRS, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.IsentoIRS, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumDiasSubsidioRefeicao")> _
		Public Property NumDiasSubsidioRefeicao As Integer
			Get
            ' Null reads as 0 days.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasSubsidioRefeicao).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasSubsidioRefeicao)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Integer)
			 SetColumnValue(Columns.NumDiasSubsidioRefeicao, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property NumDiasSubsidioRefeicaoHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasSubsidioRefeicao).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' False stores Nothing; True on a null stores 0 and otherwise keeps the current
				' count.
				Dim testval As System.Nullable(Of Integer)
				testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasSubsidioRefeicao)
				If(Not value)
					SetColumnValue(Columns.NumDiasSubsidioRefeicao, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.NumDiasSubsidioRefeicao, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumDiasAbonoFalhas")> _
		Public Property NumDiasAbonoFalhas As Integer
			Get
            ' Null reads as 0 days, like NumDiasSubsidioRefeicao.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasAbonoFalhas).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasAbonoFalhas)
            Else
                Return Nothing
            End If
				
			End Get
			Set (value As Integer)
			 SetColumnValue(Columns.NumDiasAbonoFalhas, value)
			End Set
		End Property
		
      
		' Nullable property to hide and handle the database null in code.
		<XmlIgnore()> _ 
		Public Property NumDiasAbonoFalhasHasValue As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasAbonoFalhas).HasValue Then
					Return True
				Else 
					Return False
				End If
			End Get
			Set(value As Boolean)
				' Same rule: only a null column is filled, and it is filled with 0.
				Dim testval As System.Nullable(Of Integer)
				testval = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumDiasAbonoFalhas)
				If(Not value)
					SetColumnValue(Columns.NumDiasAbonoFalhas, Nothing)
				ElseIf (value And Not testval.HasValue) ''clean up the property
 					SetColumnValue(Columns.NumDiasAbonoFalhas, 0)
				End If
			End Set
		End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
            ' Unlike the numeric columns, a null date does not fall back to the type's default.
            ' The getter returns the fixed date built by New DateTime(1900, 1, 1). Because the
            ' setter stores whatever it receives, writing back a value read from a null column
            ' stores that fixed date rather than null.
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            Else
                Return New DateTime(1900, 1, 1)
            End If
                
            End Get
            Set (value As DateTime)
             SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _ 
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Switching on over a null stores the same fixed date that the getter already
                ' falls back to. CreatedOn therefore reads the same before and after, and only
                ' CreatedOnHasValue changes.
                Dim testval As System.Nullable(Of DateTime)
                testval = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If(Not value)
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String 
            Get
                ' Pass-through to the 250-length CreatedBy column.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
        End Property
        
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
            ' Null reads as the same fixed date as CreatedOn.
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            Else
                Return New DateTime(1900, 1, 1)
            End If
                
            End Get
            Set (value As DateTime)
             SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _ 
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' False writes Nothing; True fills a null with the getter's fixed date and
                ' otherwise keeps the stored date.
                Dim testval As System.Nullable(Of DateTime)
                testval = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If(Not value)
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String 
            Get
                ' Pass-through to ModifiedBy.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
        End Property
        
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As DateTime
            Get
            ' Null reads as the fixed date, not as Nothing, so checking whether this column holds
            ' a value takes DeletedOnHasValue.
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            Else
                Return New DateTime(1900, 1, 1)
            End If
                
            End Get
            Set (value As DateTime)
             SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        
      
        ' Nullable property to hide and handle the database null in code.
        <XmlIgnore()> _ 
        Public Property DeletedOnHasValue As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' False clears the date; True fills only a null, using the same fixed date the
                ' getter returns.
                Dim testval As System.Nullable(Of DateTime)
                testval = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If(Not value)
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf (value And Not testval.HasValue) ''clean up the property
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String 
            Get
                ' Pass-through to DeletedBy.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
        End Property
        
		<XmlAttribute("NumeroFuncMunicipio")> _
		Public Property NumeroFuncMunicipio As String 
			Get
				' Pass-through to the 50-length NumeroFuncMunicipio column, the last column in the
				' schema.
				Return GetColumnValue(Of String)(Columns.NumeroFuncMunicipio)
		End Get
		Set(value As String)
		 	SetColumnValue(Columns.NumeroFuncMunicipio, value)
		End Set
		End Property
			
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_MunicipioExpVencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNif As Integer, ByVal varProcesso As String, ByVal varNome As String, ByVal varCategoriaProfissional As String, ByVal varVinculo As String, ByVal varIban As String, ByVal varBicSwift As String, ByVal varVencimentoBase As Double, ByVal varHorarioSemanal As Double, ByVal varEstadoCivil As String, ByVal varNumTitularesIRS As Integer, ByVal varNumDependentesIRS As Integer, ByVal varDeclaranteDefecienteIRS As Boolean, ByVal varTaxaFixaIRS As Double, ByVal varIsentoIRS As Boolean, ByVal varNumDiasSubsidioRefeicao As Integer, ByVal varNumDiasAbonoFalhas As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroFuncMunicipio As String)
			' Starts from the parameterless constructor, so the schema is ready, defaults are
			' applied and the record is marked new before the assignments below overwrite them.
			' The key is not assigned because PK_MunicipioVencimento is auto-increment. Every
			' parameter is a non-nullable type passed through the value setters, so each nullable
			' value column receives a value: 0, False or a date is stored as given, never null.
			Dim item As MunicipioVencimento = New MunicipioVencimento()
			item.Fk_MunicipioExpVencimento = varFk_MunicipioExpVencimento
			item.Fk_Pessoal = varFk_Pessoal
			item.Nif = varNif
			item.Processo = varProcesso
			item.Nome = varNome
			item.CategoriaProfissional = varCategoriaProfissional
			item.Vinculo = varVinculo
			item.Iban = varIban
			item.BicSwift = varBicSwift
			item.VencimentoBase = varVencimentoBase
			item.HorarioSemanal = varHorarioSemanal
			item.EstadoCivil = varEstadoCivil
			item.NumTitularesIRS = varNumTitularesIRS
			item.NumDependentesIRS = varNumDependentesIRS
			item.DeclaranteDefecienteIRS = varDeclaranteDefecienteIRS
			item.TaxaFixaIRS = varTaxaFixaIRS
			item.IsentoIRS = varIsentoIRS
			item.NumDiasSubsidioRefeicao = varNumDiasSubsidioRefeicao
			item.NumDiasAbonoFalhas = varNumDiasAbonoFalhas
			' The audit columns come from the caller like any other field; nothing in this method
			' stamps them with the current time or user.
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.NumeroFuncMunicipio = varNumeroFuncMunicipio
			' Save receives a user name. It comes from the web request's user when
			' HttpContext.Current exists and otherwise from the current thread's principal, so the
			' same method serves both web and non-web callers.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_MunicipioVencimento As Integer, ByVal varFk_MunicipioExpVencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNif As Integer, ByVal varProcesso As String, ByVal varNome As String, ByVal varCategoriaProfissional As String, ByVal varVinculo As String, ByVal varIban As String, ByVal varBicSwift As String, ByVal varVencimentoBase As Double, ByVal varHorarioSemanal As Double, ByVal varEstadoCivil As String, ByVal varNumTitularesIRS As Integer, ByVal varNumDependentesIRS As Integer, ByVal varDeclaranteDefecienteIRS As Boolean, ByVal varTaxaFixaIRS As Double, ByVal varIsentoIRS As Boolean, ByVal varNumDiasSubsidioRefeicao As Integer, ByVal varNumDiasAbonoFalhas As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroFuncMunicipio As String)
			' Builds a fresh instance instead of loading the stored row, so every listed column is
			' written from the arguments, including CreatedOn and CreatedBy. Passing 0, False or
			' Nothing replaces whatever the row held.
			Dim item As MunicipioVencimento = New MunicipioVencimento()
			' The key argument selects which row the save affects.
			item.Pk_MunicipioVencimento = varPk_MunicipioVencimento
			item.Fk_MunicipioExpVencimento = varFk_MunicipioExpVencimento
			item.Fk_Pessoal = varFk_Pessoal
			item.Nif = varNif
			item.Processo = varProcesso
			item.Nome = varNome
			item.CategoriaProfissional = varCategoriaProfissional
			item.Vinculo = varVinculo
			item.Iban = varIban
			item.BicSwift = varBicSwift
			item.VencimentoBase = varVencimentoBase
			item.HorarioSemanal = varHorarioSemanal
			item.EstadoCivil = varEstadoCivil
			item.NumTitularesIRS = varNumTitularesIRS
			item.NumDependentesIRS = varNumDependentesIRS
			item.DeclaranteDefecienteIRS = varDeclaranteDefecienteIRS
			item.TaxaFixaIRS = varTaxaFixaIRS
			item.IsentoIRS = varIsentoIRS
			item.NumDiasSubsidioRefeicao = varNumDiasSubsidioRefeicao
			item.NumDiasAbonoFalhas = varNumDiasAbonoFalhas
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.NumeroFuncMunicipio = varNumeroFuncMunicipio
			' The parameterless constructor marked the record new. Setting IsNew to False makes
			' Save treat it as the existing row named by varPk_MunicipioVencimento rather than as
			' a new one.
			item.IsNew = False
			' Same choice of user name as in Insert: the request user when there is an HTTP
			' context, otherwise the thread principal.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Positional lookup. Index 0 is correct only because PK_MunicipioVencimento is the first
        ''' Add in GetTableSchema, and going through Schema also builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MunicipioVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_MunicipioExpVencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is the second Add, FK_MunicipioExpVencimento.
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                ' Index 2, FK_Pessoal.
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                ' Index 3, NIF.
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property CategoriaProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property VinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property BicSwiftColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property VencimentoBaseColumn() As TableSchema.TableColumn
            Get
                ' Index 10, the first of the two Double columns.
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property HorarioSemanalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property EstadoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumTitularesIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumDependentesIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeclaranteDefecienteIRSColumn() As TableSchema.TableColumn
            Get
                ' Index 15, the first Boolean column.
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaFixaIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property IsentoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumDiasSubsidioRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumDiasAbonoFalhasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 20 to 25 follow the audit Add order: CreatedOn, CreatedBy, ModifiedOn,
                ' ModifiedBy, DeletedOn, DeletedBy.
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroFuncMunicipioColumn() As TableSchema.TableColumn
            Get
                ' Index 26 is the last Add in GetTableSchema; a column appended after it would
                ' take index 27.
                Return Schema.Columns(26)
            End Get
        End Property
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. Every property passes these to
		''' GetColumnValue and SetColumnValue, so each value must equal the ColumnName set in
		''' GetTableSchema, including case. The fields are Shared but not ReadOnly, so assigning to
		''' one changes the column name that every accessor uses.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and shared
			''' fields do not count, so this instance field is what lets the structure compile.
			''' </summary>
			Dim x As Integer
			
			''' <summary>
			''' These strings use the database spelling, with upper-case PK_ and FK_ prefixes and
			''' NIF, even though the matching properties are spelled Pk_, Fk_ and Nif.
			''' </summary>
			Public Shared Pk_MunicipioVencimento As String = "PK_MunicipioVencimento"
			Public Shared Fk_MunicipioExpVencimento As String = "FK_MunicipioExpVencimento"
			Public Shared Fk_Pessoal As String = "FK_Pessoal"
			Public Shared Nif As String = "NIF"
			Public Shared Processo As String = "Processo"
			Public Shared Nome As String = "Nome"
			Public Shared CategoriaProfissional As String = "CategoriaProfissional"
			Public Shared Vinculo As String = "Vinculo"
			''' <summary>
			''' Upper-case "IBAN" matches the schema's ColumnName; the property named Iban reaches
			''' the column through this value.
			''' </summary>
			Public Shared Iban As String = "IBAN"
			Public Shared BicSwift As String = "BicSwift"
			Public Shared VencimentoBase As String = "VencimentoBase"
			Public Shared HorarioSemanal As String = "HorarioSemanal"
			Public Shared EstadoCivil As String = "EstadoCivil"
			Public Shared NumTitularesIRS As String = "NumTitularesIRS"
			Public Shared NumDependentesIRS As String = "NumDependentesIRS"
			Public Shared DeclaranteDefecienteIRS As String = "DeclaranteDefecienteIRS"
			Public Shared TaxaFixaIRS As String = "TaxaFixaIRS"
			Public Shared IsentoIRS As String = "IsentoIRS"
			Public Shared NumDiasSubsidioRefeicao As String = "NumDiasSubsidioRefeicao"
			Public Shared NumDiasAbonoFalhas As String = "NumDiasAbonoFalhas"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
			''' <summary>
			''' Added last, matching its position 26 in the schema.
			''' </summary>
			Public Shared NumeroFuncMunicipio As String = "NumeroFuncMunicipio"
									
		End Structure
		
		#End Region	
		
	End Class
End Namespace
