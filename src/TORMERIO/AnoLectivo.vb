Imports System.Xml.Serialization
Imports SubSonic
Imports System.Web

Namespace LorroTix.TORMERIO

	''' <summary>
	''' Active record over table dbo.D_AnoLectivo, reached through the provider
	''' "SubSonicProviderIdentificacao". Every column except the key is nullable. The typed
	''' properties hide null as 0, False or 1 January 1900, and each nullable non-string column has
	''' a HasValue companion that reads and sets the null state.
	''' </summary>
	<Serializable()> _
	Public Class AnoLectivo
		Inherits ActiveRecord(Of AnoLectivo)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a new <see cref="AnoLectivo"/> instance.
		''' </summary>
		Public Sub New()
			' Every constructor builds the schema before anything else, because setting defaults,
			' marking new and loading all work on the column list it registers.
			SetSQLProps()
			' The key and column constructors call the same InitSetDefaults wrapper, so all three
			' start from the same column values. Only the Boolean constructor takes a different
			' route, and with False it gets no defaults at all.
			InitSetDefaults()
			' MarkNew comes after the defaults, so the defaults sit on a record already flagged as
			' unsaved. The shared Insert builds its item through this constructor and relies on
			' that flag so that Save adds a row. The shared Update clears the same flag by setting
			' IsNew to False before it saves.
			MarkNew()
		End Sub
		
		''' <summary>
		''' Passing False applies neither SetDefaults nor ForceDefaults, so the columns start empty,
		''' unlike the parameterless constructor. Passing True applies ForceDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' This is the same schema call every constructor makes. After the first build,
			' GetTableSchema finds IsSchemaInitialized already set and adds nothing, so repeating
			' it per instance costs only that test.
			SetSQLProps()
			If useDatabaseDefaults Then
				' ForceDefaults is called nowhere else in this class. The other constructors reach
				' SetDefaults through InitSetDefaults instead, so the two default routes stay
				' separate.
				ForceDefaults()
			End If
			' MarkNew sits outside the If, so an object built with either True or False is treated
			' as unsaved, and a later Save takes the insert route.
			MarkNew()
		End Sub
		
		
		''' <summary>
		''' A private one-line wrapper around SetDefaults, shared by the parameterless, key and
		''' column constructors. Changing how those three apply defaults means changing it here. The
		''' Boolean constructor does not pass through it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' keyID is matched against PK_AnoLectivo. Unlike the other constructors, this one does not
		''' call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			' The schema must exist before the key load because it is where PK_AnoLectivo is
			' declared the primary key. No other column in this table has IsPrimaryKey set.
			SetSQLProps()
			' Defaults are applied before the load, so values read from the row write over the
			' defaults and not the other way round.
			InitSetDefaults()
			' For example, New AnoLectivo(7) looks up the row whose PK_AnoLectivo is 7. Because
			' MarkNew is not called on this path, the constructor itself does not force the record
			' into the unsaved state.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName must be a database column name, for example Columns.Ano. For the label column
		''' that is "AnoLectivo", not "AnoLectivoX".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' The order is the same three steps as the key constructor: schema, then defaults,
			' then the load, with no MarkNew at the end.
			SetSQLProps()
			InitSetDefaults()
			' For example, New AnoLectivo(AnoLectivo.Columns.PeriodoActivo, 2) asks for a row
			' whose PeriodoActivo is 2. The name is passed through as given, so a property name
			' such as "AnoLectivoX" does not match any registered column.
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' A protected shared alias for GetTableSchema. Every constructor calls it first, and the
		''' Schema getter calls it while BaseSchema is still Nothing, so the table is built by
		''' whichever of those runs first.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' The schema is built on first use. CreateQuery and the typed column accessors go through
		''' here, so they work even if no instance has been created yet.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Within this class BaseSchema is assigned only once, at the end of GetTableSchema
				' after all 33 columns have been added. A value that is not Nothing therefore
				' already carries the full column list.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				' The same shared Table is returned on every call. The typed column accessors and
				' CreateQuery all work on this one table definition.
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' It is private and shared, so it builds one table definition for the whole class rather
		''' than one per instance. It is reached only through SetSQLProps.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The guard keeps the columns from being added twice and the schema from being
			' registered with the provider more than once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("D_AnoLectivo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The collection starts empty. Its order is set entirely by the sequence of Add
				' calls that follow, and nothing in this class sorts it afterwards.
				schema.Columns = New TableSchema.TableColumnCollection()
				' The owner name dbo is paired here with the table name D_AnoLectivo given to the
				' Table constructor above.
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_AnoLectivo As New TableSchema.TableColumn(schema)
				' The order of the columns added below fixes the indexes used by the typed column
				' accessors, which run from 0 for PK_AnoLectivo to 32 for BloquearNumOrdemTurma.
				colvarPk_AnoLectivo.ColumnName = "PK_AnoLectivo"
				' Int32 matches the Integer type of the Pk_AnoLectivo property and of the
				' varPk_AnoLectivo parameter of Update.
				colvarPk_AnoLectivo.DataType = DbType.Int32
				' A length of 0 is used on every numeric, Boolean and date column. Only the text
				' columns carry a length.
				colvarPk_AnoLectivo.MaxLength = 0
				' Auto-increment means the database assigns the key on insert. Insert therefore
				' never sets it, while Update must be given it to find the row.
				colvarPk_AnoLectivo.AutoIncrement = true
				' The key is the only column declared not nullable. That is why the Pk_AnoLectivo
				' getter reads a plain Integer, while every other non-string getter reads a
				' nullable type and supplies a fallback.
				colvarPk_AnoLectivo.IsNullable = false
				' This flag marks PK_AnoLectivo as the row identity, both for loading by key and
				' for saving an existing record.
				colvarPk_AnoLectivo.IsPrimaryKey = true
				colvarPk_AnoLectivo.IsForeignKey = false
				' The key is not read-only even though the database assigns it, so the
				' Pk_AnoLectivo setter can store a value. The shared Update depends on that to
				' name the row it writes.
				colvarPk_AnoLectivo.IsReadOnly = false
				
				' Added first, so it sits at index 0, the index Pk_AnoLectivoColumn reads.
				schema.Columns.Add(colvarPk_AnoLectivo)
				
				Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
				' The database spelling is FK_Escola with an upper-case K, while the property is
				' Fk_Escola. Columns.Fk_Escola holds the database spelling, and that is the form
				' column lookups need.
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = false
				colvarFk_Escola.IsNullable = true
				colvarFk_Escola.IsPrimaryKey = false
				' FK_Escola is not marked as a foreign key in this schema, so it is treated as a
				' plain nullable integer.
				colvarFk_Escola.IsForeignKey = false
				colvarFk_Escola.IsReadOnly = false
				
				' This column lands at index 1, the index Fk_EscolaColumn reads.
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarAno As New TableSchema.TableColumn(schema)
				' Ano is an Int32 at index 2. Its getter turns null into 0, and AnoHasValue
				' reports which of the two is stored.
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = false
				colvarAno.IsNullable = true
				colvarAno.IsPrimaryKey = false
				colvarAno.IsForeignKey = false
				colvarAno.IsReadOnly = false
				
				schema.Columns.Add(colvarAno)
				
				Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
				' This column is index 3. Columns.AnoLectivoX and AnoLectivoXColumn both point at
				' it under its database name.
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				' Non-Unicode text with a limit of 50 characters. The same type and limit apply to
				' CreatedBy and ModifiedBy.
				colvarAnoLectivo.DataType = DbType.AnsiString
				' This class neither trims nor checks the length of AnoLectivoX, CreatedBy or
				' ModifiedBy before handing them to Save. The 50 is recorded only as column
				' metadata.
				colvarAnoLectivo.MaxLength = 50
				colvarAnoLectivo.AutoIncrement = false
				colvarAnoLectivo.IsNullable = true
				colvarAnoLectivo.IsPrimaryKey = false
				colvarAnoLectivo.IsForeignKey = false
				colvarAnoLectivo.IsReadOnly = false
				
				schema.Columns.Add(colvarAnoLectivo)
				
				Dim colvarActivo As New TableSchema.TableColumn(schema)
				colvarActivo.ColumnName = "Activo"
				' Activo is the first Boolean column, at index 4. Every Boolean column here is
				' nullable, so a row can hold True, False or null, and the property getter folds
				' the last two together.
				colvarActivo.DataType = DbType.Boolean
				colvarActivo.MaxLength = 0
				colvarActivo.AutoIncrement = false
				colvarActivo.IsNullable = true
				colvarActivo.IsPrimaryKey = false
				colvarActivo.IsForeignKey = false
				colvarActivo.IsReadOnly = false
				
				schema.Columns.Add(colvarActivo)
				
				Dim colvarPeriodoActivo As New TableSchema.TableColumn(schema)
				' PeriodoActivo is an Int32 at index 5. Nothing in this class limits its range, so
				' any Integer, negative ones included, is stored as given.
				colvarPeriodoActivo.ColumnName = "PeriodoActivo"
				colvarPeriodoActivo.DataType = DbType.Int32
				colvarPeriodoActivo.MaxLength = 0
				colvarPeriodoActivo.AutoIncrement = false
				colvarPeriodoActivo.IsNullable = true
				colvarPeriodoActivo.IsPrimaryKey = false
				colvarPeriodoActivo.IsForeignKey = false
				colvarPeriodoActivo.IsReadOnly = false
				
				schema.Columns.Add(colvarPeriodoActivo)
				
				' The six P1, P2 and P3 start and end columns take indexes 6 to 11, each start
				' followed by its end. No rule in this class requires a start to come before its
				' end.
				Dim colvarP1DataInicio As New TableSchema.TableColumn(schema)
				colvarP1DataInicio.ColumnName = "P1DataInicio"
				colvarP1DataInicio.DataType = DbType.DateTime
				colvarP1DataInicio.MaxLength = 0
				colvarP1DataInicio.AutoIncrement = false
				colvarP1DataInicio.IsNullable = true
				colvarP1DataInicio.IsPrimaryKey = false
				colvarP1DataInicio.IsForeignKey = false
				colvarP1DataInicio.IsReadOnly = false
				
				schema.Columns.Add(colvarP1DataInicio)
				
				Dim colvarP1DataFim As New TableSchema.TableColumn(schema)
				colvarP1DataFim.ColumnName = "P1DataFim"
				colvarP1DataFim.DataType = DbType.DateTime
				colvarP1DataFim.MaxLength = 0
				colvarP1DataFim.AutoIncrement = false
				colvarP1DataFim.IsNullable = true
				colvarP1DataFim.IsPrimaryKey = false
				colvarP1DataFim.IsForeignKey = false
				colvarP1DataFim.IsReadOnly = false
				
				schema.Columns.Add(colvarP1DataFim)
				
				Dim colvarP2DataInicio As New TableSchema.TableColumn(schema)
				colvarP2DataInicio.ColumnName = "P2DataInicio"
				colvarP2DataInicio.DataType = DbType.DateTime
				colvarP2DataInicio.MaxLength = 0
				colvarP2DataInicio.AutoIncrement = false
				colvarP2DataInicio.IsNullable = true
				colvarP2DataInicio.IsPrimaryKey = false
				colvarP2DataInicio.IsForeignKey = false
				colvarP2DataInicio.IsReadOnly = false
				
				schema.Columns.Add(colvarP2DataInicio)
				
				Dim colvarP2DataFim As New TableSchema.TableColumn(schema)
				colvarP2DataFim.ColumnName = "P2DataFim"
				colvarP2DataFim.DataType = DbType.DateTime
				colvarP2DataFim.MaxLength = 0
				colvarP2DataFim.AutoIncrement = false
				colvarP2DataFim.IsNullable = true
				colvarP2DataFim.IsPrimaryKey = false
				colvarP2DataFim.IsForeignKey = false
				colvarP2DataFim.IsReadOnly = false
				
				schema.Columns.Add(colvarP2DataFim)
				
				Dim colvarP3DataInicio As New TableSchema.TableColumn(schema)
				colvarP3DataInicio.ColumnName = "P3DataInicio"
				colvarP3DataInicio.DataType = DbType.DateTime
				colvarP3DataInicio.MaxLength = 0
				colvarP3DataInicio.AutoIncrement = false
				colvarP3DataInicio.IsNullable = true
				colvarP3DataInicio.IsPrimaryKey = false
				colvarP3DataInicio.IsForeignKey = false
				colvarP3DataInicio.IsReadOnly = false
				
				schema.Columns.Add(colvarP3DataInicio)
				
				Dim colvarP3DataFim As New TableSchema.TableColumn(schema)
				colvarP3DataFim.ColumnName = "P3DataFim"
				colvarP3DataFim.DataType = DbType.DateTime
				colvarP3DataFim.MaxLength = 0
				colvarP3DataFim.AutoIncrement = false
				colvarP3DataFim.IsNullable = true
				colvarP3DataFim.IsPrimaryKey = false
				colvarP3DataFim.IsForeignKey = false
				colvarP3DataFim.IsReadOnly = false
				
				schema.Columns.Add(colvarP3DataFim)
				
				' The four audit columns take indexes 12 to 15 and alternate between DateTime and
				' AnsiString: CreatedOn, CreatedBy, ModifiedOn, ModifiedBy.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				' Three groups of three Boolean flags follow, each in 1P, 2P, 3P order:
				' PublicarNotas at 16 to 18, BloquearNotas at 19 to 21 and BloquearSinteses at 22
				' to 24.
				Dim colvarPublicarNotas1P As New TableSchema.TableColumn(schema)
				colvarPublicarNotas1P.ColumnName = "PublicarNotas1P"
				colvarPublicarNotas1P.DataType = DbType.Boolean
				colvarPublicarNotas1P.MaxLength = 0
				colvarPublicarNotas1P.AutoIncrement = false
				colvarPublicarNotas1P.IsNullable = true
				colvarPublicarNotas1P.IsPrimaryKey = false
				colvarPublicarNotas1P.IsForeignKey = false
				colvarPublicarNotas1P.IsReadOnly = false
				
				schema.Columns.Add(colvarPublicarNotas1P)
				
				Dim colvarPublicarNotas2P As New TableSchema.TableColumn(schema)
				colvarPublicarNotas2P.ColumnName = "PublicarNotas2P"
				colvarPublicarNotas2P.DataType = DbType.Boolean
				colvarPublicarNotas2P.MaxLength = 0
				colvarPublicarNotas2P.AutoIncrement = false
				colvarPublicarNotas2P.IsNullable = true
				colvarPublicarNotas2P.IsPrimaryKey = false
				colvarPublicarNotas2P.IsForeignKey = false
				colvarPublicarNotas2P.IsReadOnly = false
				
				schema.Columns.Add(colvarPublicarNotas2P)
				
				Dim colvarPublicarNotas3P As New TableSchema.TableColumn(schema)
				colvarPublicarNotas3P.ColumnName = "PublicarNotas3P"
				colvarPublicarNotas3P.DataType = DbType.Boolean
				colvarPublicarNotas3P.MaxLength = 0
				colvarPublicarNotas3P.AutoIncrement = false
				colvarPublicarNotas3P.IsNullable = true
				colvarPublicarNotas3P.IsPrimaryKey = false
				colvarPublicarNotas3P.IsForeignKey = false
				colvarPublicarNotas3P.IsReadOnly = false
				
				schema.Columns.Add(colvarPublicarNotas3P)
				
				Dim colvarBloquearNotas1P As New TableSchema.TableColumn(schema)
				colvarBloquearNotas1P.ColumnName = "BloquearNotas1P"
				colvarBloquearNotas1P.DataType = DbType.Boolean
				colvarBloquearNotas1P.MaxLength = 0
				colvarBloquearNotas1P.AutoIncrement = false
				colvarBloquearNotas1P.IsNullable = true
				colvarBloquearNotas1P.IsPrimaryKey = false
				colvarBloquearNotas1P.IsForeignKey = false
				colvarBloquearNotas1P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearNotas1P)
				
				Dim colvarBloquearNotas2P As New TableSchema.TableColumn(schema)
				colvarBloquearNotas2P.ColumnName = "BloquearNotas2P"
				colvarBloquearNotas2P.DataType = DbType.Boolean
				colvarBloquearNotas2P.MaxLength = 0
				colvarBloquearNotas2P.AutoIncrement = false
				colvarBloquearNotas2P.IsNullable = true
				colvarBloquearNotas2P.IsPrimaryKey = false
				colvarBloquearNotas2P.IsForeignKey = false
				colvarBloquearNotas2P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearNotas2P)
				
				Dim colvarBloquearNotas3P As New TableSchema.TableColumn(schema)
				colvarBloquearNotas3P.ColumnName = "BloquearNotas3P"
				colvarBloquearNotas3P.DataType = DbType.Boolean
				colvarBloquearNotas3P.MaxLength = 0
				colvarBloquearNotas3P.AutoIncrement = false
				colvarBloquearNotas3P.IsNullable = true
				colvarBloquearNotas3P.IsPrimaryKey = false
				colvarBloquearNotas3P.IsForeignKey = false
				colvarBloquearNotas3P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearNotas3P)
				
				Dim colvarBloquearSinteses1P As New TableSchema.TableColumn(schema)
				colvarBloquearSinteses1P.ColumnName = "BloquearSinteses1P"
				colvarBloquearSinteses1P.DataType = DbType.Boolean
				colvarBloquearSinteses1P.MaxLength = 0
				colvarBloquearSinteses1P.AutoIncrement = false
				colvarBloquearSinteses1P.IsNullable = true
				colvarBloquearSinteses1P.IsPrimaryKey = false
				colvarBloquearSinteses1P.IsForeignKey = false
				colvarBloquearSinteses1P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearSinteses1P)
				
				Dim colvarBloquearSinteses2P As New TableSchema.TableColumn(schema)
				colvarBloquearSinteses2P.ColumnName = "BloquearSinteses2P"
				colvarBloquearSinteses2P.DataType = DbType.Boolean
				colvarBloquearSinteses2P.MaxLength = 0
				colvarBloquearSinteses2P.AutoIncrement = false
				colvarBloquearSinteses2P.IsNullable = true
				colvarBloquearSinteses2P.IsPrimaryKey = false
				colvarBloquearSinteses2P.IsForeignKey = false
				colvarBloquearSinteses2P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearSinteses2P)
				
				Dim colvarBloquearSinteses3P As New TableSchema.TableColumn(schema)
				colvarBloquearSinteses3P.ColumnName = "BloquearSinteses3P"
				colvarBloquearSinteses3P.DataType = DbType.Boolean
				colvarBloquearSinteses3P.MaxLength = 0
				colvarBloquearSinteses3P.AutoIncrement = false
				colvarBloquearSinteses3P.IsNullable = true
				colvarBloquearSinteses3P.IsPrimaryKey = false
				colvarBloquearSinteses3P.IsForeignKey = false
				colvarBloquearSinteses3P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearSinteses3P)
				
				' The three DataFimIntercalar dates come after the Boolean groups, at indexes 25
				' to 27, not beside the P1 to P3 date pairs. The date columns therefore do not
				' form one continuous index range.
				Dim colvarP1DataFimIntercalar As New TableSchema.TableColumn(schema)
				colvarP1DataFimIntercalar.ColumnName = "P1DataFimIntercalar"
				colvarP1DataFimIntercalar.DataType = DbType.DateTime
				colvarP1DataFimIntercalar.MaxLength = 0
				colvarP1DataFimIntercalar.AutoIncrement = false
				colvarP1DataFimIntercalar.IsNullable = true
				colvarP1DataFimIntercalar.IsPrimaryKey = false
				colvarP1DataFimIntercalar.IsForeignKey = false
				colvarP1DataFimIntercalar.IsReadOnly = false
				
				schema.Columns.Add(colvarP1DataFimIntercalar)
				
				Dim colvarP2DataFimIntercalar As New TableSchema.TableColumn(schema)
				colvarP2DataFimIntercalar.ColumnName = "P2DataFimIntercalar"
				colvarP2DataFimIntercalar.DataType = DbType.DateTime
				colvarP2DataFimIntercalar.MaxLength = 0
				colvarP2DataFimIntercalar.AutoIncrement = false
				colvarP2DataFimIntercalar.IsNullable = true
				colvarP2DataFimIntercalar.IsPrimaryKey = false
				colvarP2DataFimIntercalar.IsForeignKey = false
				colvarP2DataFimIntercalar.IsReadOnly = false
				
				schema.Columns.Add(colvarP2DataFimIntercalar)
				
				Dim colvarP3DataFimIntercalar As New TableSchema.TableColumn(schema)
				colvarP3DataFimIntercalar.ColumnName = "P3DataFimIntercalar"
				colvarP3DataFimIntercalar.DataType = DbType.DateTime
				colvarP3DataFimIntercalar.MaxLength = 0
				colvarP3DataFimIntercalar.AutoIncrement = false
				colvarP3DataFimIntercalar.IsNullable = true
				colvarP3DataFimIntercalar.IsPrimaryKey = false
				colvarP3DataFimIntercalar.IsForeignKey = false
				colvarP3DataFimIntercalar.IsReadOnly = false
				
				schema.Columns.Add(colvarP3DataFimIntercalar)
				
				' BloquearPropostas1P to BloquearPropostas3P take indexes 28 to 30, in that order.
				Dim colvarBloquearPropostas1P As New TableSchema.TableColumn(schema)
				colvarBloquearPropostas1P.ColumnName = "BloquearPropostas1P"
				colvarBloquearPropostas1P.DataType = DbType.Boolean
				colvarBloquearPropostas1P.MaxLength = 0
				colvarBloquearPropostas1P.AutoIncrement = false
				colvarBloquearPropostas1P.IsNullable = true
				colvarBloquearPropostas1P.IsPrimaryKey = false
				colvarBloquearPropostas1P.IsForeignKey = false
				colvarBloquearPropostas1P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearPropostas1P)
				
				Dim colvarBloquearPropostas2P As New TableSchema.TableColumn(schema)
				colvarBloquearPropostas2P.ColumnName = "BloquearPropostas2P"
				colvarBloquearPropostas2P.DataType = DbType.Boolean
				colvarBloquearPropostas2P.MaxLength = 0
				colvarBloquearPropostas2P.AutoIncrement = false
				colvarBloquearPropostas2P.IsNullable = true
				colvarBloquearPropostas2P.IsPrimaryKey = false
				colvarBloquearPropostas2P.IsForeignKey = false
				colvarBloquearPropostas2P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearPropostas2P)
				
				Dim colvarBloquearPropostas3P As New TableSchema.TableColumn(schema)
				colvarBloquearPropostas3P.ColumnName = "BloquearPropostas3P"
				colvarBloquearPropostas3P.DataType = DbType.Boolean
				colvarBloquearPropostas3P.MaxLength = 0
				colvarBloquearPropostas3P.AutoIncrement = false
				colvarBloquearPropostas3P.IsNullable = true
				colvarBloquearPropostas3P.IsPrimaryKey = false
				colvarBloquearPropostas3P.IsForeignKey = false
				colvarBloquearPropostas3P.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearPropostas3P)
				
				' DisponivelParaConsulta is index 31, the second to last column.
				Dim colvarDisponivelParaConsulta As New TableSchema.TableColumn(schema)
				colvarDisponivelParaConsulta.ColumnName = "DisponivelParaConsulta"
				colvarDisponivelParaConsulta.DataType = DbType.Boolean
				colvarDisponivelParaConsulta.MaxLength = 0
				colvarDisponivelParaConsulta.AutoIncrement = false
				colvarDisponivelParaConsulta.IsNullable = true
				colvarDisponivelParaConsulta.IsPrimaryKey = false
				colvarDisponivelParaConsulta.IsForeignKey = false
				colvarDisponivelParaConsulta.IsReadOnly = false
				
				schema.Columns.Add(colvarDisponivelParaConsulta)
				
				' This last column is index 32. A column appended after it would get index 33 and
				' need a new accessor, without renumbering the existing ones.
				Dim colvarBloquearNumOrdemTurma As New TableSchema.TableColumn(schema)
				colvarBloquearNumOrdemTurma.ColumnName = "BloquearNumOrdemTurma"
				colvarBloquearNumOrdemTurma.DataType = DbType.Boolean
				colvarBloquearNumOrdemTurma.MaxLength = 0
				colvarBloquearNumOrdemTurma.AutoIncrement = false
				colvarBloquearNumOrdemTurma.IsNullable = true
				colvarBloquearNumOrdemTurma.IsPrimaryKey = false
				colvarBloquearNumOrdemTurma.IsForeignKey = false
				colvarBloquearNumOrdemTurma.IsReadOnly = false
				
				schema.Columns.Add(colvarBloquearNumOrdemTurma)
				
				' BaseSchema is assigned here. The Schema property tests it for Nothing to decide
				' whether the schema still needs to be built.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_AnoLectivo",schema)
			End If
		End Sub
		
		''' <summary>
		''' Going through Schema makes sure the table definition exists before the query is built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call wraps the shared schema in a new Query object, so separate calls never
			' hand out the same Query.
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The XML attribute names follow the property names. None of these properties is backed by
		''' a field in this class. Each one reads and writes through GetColumnValue and
		''' SetColumnValue, using the database column name from the Columns structure.
		''' </summary>
		<XmlAttribute("Pk_AnoLectivo")> _
		Public Property Pk_AnoLectivo() As Integer
			Get
				' The key is read as a plain Integer. It is the only non-string column read
				' without a nullable type, which matches its non-nullable declaration in the
				' schema.
				Return GetColumnValue(Of Integer)(Columns.Pk_AnoLectivo)
			End Get
			Set
				' Within this class only the shared Update assigns the key. Insert leaves it unset
				' because the database assigns it.
				SetColumnValue(Columns.Pk_AnoLectivo, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
			Get
				' Null reads as 0, so a row with no FK_Escola and a row with FK_Escola = 0 return
				' the same value. Fk_EscolaHasValue separates the two cases.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).GetValueOrDefault()
			End Get
			Set
				' Assigning any Integer, 0 included, stores a value, so after an assignment
				' Fk_EscolaHasValue reads True. Only setting Fk_EscolaHasValue to False puts null
				' back.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' The HasValue companions are XmlIgnore, so an XML copy cannot tell null from the default.
		''' A null FK_Escola is written as 0, and reading that XML back stores 0, after which
		''' Fk_EscolaHasValue reads True.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
			End Get
			Set(value As Boolean)
				' The current value is read before branching so the True case can tell whether
				' anything is stored. For example, a column holding 12 keeps 12 when HasValue is
				' set to True, while a null column becomes 0.
				Dim colValue = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				' Setting False clears the column to null whatever it held.
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And Not colValue.HasValue Then
					' On this branch value is already known to be True, so only the HasValue test
					' decides the outcome. Setting True on a column that already has a value
					' changes nothing.
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Ano")> _
		Public Property Ano() As Integer
			Get
				' The fallback is the same as for Fk_Escola: a null Ano and a stored 0 both read
				' as 0.
				Return GetColumnValue(Of Integer?)(Columns.Ano).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Ano).HasValue
			End Get
			Set(value As Boolean)
				' Ano's HasValue setter follows the same three cases as Fk_EscolaHasValue. False
				' clears the column to null, True on a null column stores 0, and True on a stored
				' value keeps it.
				Dim colValue = GetColumnValue(Of Integer?)(Columns.Ano)
				If Not value Then
					SetColumnValue(Columns.Ano, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The XML attribute uses the property name "AnoLectivoX". It is not the table column name
		''' "AnoLectivo", so XML written by this class does not line up with the column names.
		''' </summary>
		<XmlAttribute("AnoLectivoX")> _
		Public Property AnoLectivoX() As String
			Get
				' This is a string column with no fallback, so it returns Nothing when the column
				' is null, unlike the numeric, Boolean and date properties.
				Return GetColumnValue(Of String)(Columns.AnoLectivoX)
			End Get
			Set
				' Assigning Nothing stores null. The string columns have no HasValue companion, so
				' this setter and the getter's Nothing are the only way to clear or detect a
				' missing label.
				SetColumnValue(Columns.AnoLectivoX, value)
			End Set
		End Property
		
		<XmlAttribute("Activo")> _
		Public Property Activo() As Boolean
			Get
				' Null reads as False. The same applies to every Boolean flag below, so a flag
				' never set looks the same as one explicitly cleared unless its HasValue property
				' is checked.
				Return GetColumnValue(Of Boolean?)(Columns.Activo).GetValueOrDefault()
			End Get
			Set
				' Storing False is different from leaving the column null. ActivoHasValue then
				' reads True, although the getter shows False either way.
				SetColumnValue(Columns.Activo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ActivoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.Activo).HasValue
			End Get
			Set(value As Boolean)
				' Every Boolean HasValue setter in this class uses False as its placeholder, the
				' same value the getter already returns for null. Setting HasValue to True on a
				' null flag therefore changes only what HasValue reports.
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.Activo)
				If Not value Then
					SetColumnValue(Columns.Activo, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.Activo, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("PeriodoActivo")> _
		Public Property PeriodoActivo() As Integer
			Get
				' Null reads as 0, the same as a stored term 0. PeriodoActivoHasValue is the only
				' way to tell them apart.
				Return GetColumnValue(Of Integer?)(Columns.PeriodoActivo).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.PeriodoActivo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PeriodoActivoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.PeriodoActivo).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Integer?)(Columns.PeriodoActivo)
				If Not value Then
					SetColumnValue(Columns.PeriodoActivo, Nothing)
				ElseIf value And Not colValue.HasValue Then
					' 0 is stored as the placeholder, so PeriodoActivo keeps reading 0 while
					' PeriodoActivoHasValue turns True.
					SetColumnValue(Columns.PeriodoActivo, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("P1DataInicio")> _
		Public Property P1DataInicio() As Date
			Get
				' A null date reads as 1 January 1900, so a stored 1 January 1900 and a missing
				' date look the same through this getter. Use the matching HasValue property to
				' tell them apart. The column value is read twice, once for the test and once for
				' the result.
				Return If(GetColumnValue(Of DateTime?)(Columns.P1DataInicio) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P1DataInicio))
			End Get
			Set
				' Any Date is stored as given. Assigning 1 January 1900 stores a real value that
				' the getter cannot tell from null, and P1DataInicioHasValue reads True
				' afterwards.
				SetColumnValue(Columns.P1DataInicio, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P1DataInicioHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P1DataInicio).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P1DataInicio)
				If Not value Then
					SetColumnValue(Columns.P1DataInicio, Nothing)
				ElseIf value And Not colValue.HasValue Then
					' The placeholder is the same 1 January 1900 the getter returns for null.
					' After this call the getter's value does not change, but HasValue becomes
					' True.
					SetColumnValue(Columns.P1DataInicio, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P1DataFim")> _
		Public Property P1DataFim() As Date
			Get
				' P1DataFim follows the same null rule as P1DataInicio. A missing start and a
				' missing end therefore compare as equal, both reading 1 January 1900.
				Return If(GetColumnValue(Of DateTime?)(Columns.P1DataFim) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P1DataFim))
			End Get
			Set
				SetColumnValue(Columns.P1DataFim, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P1DataFimHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P1DataFim).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P1DataFim)
				If Not value Then
					SetColumnValue(Columns.P1DataFim, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P1DataFim, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P2DataInicio")> _
		Public Property P2DataInicio() As Date
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.P2DataInicio) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P2DataInicio))
			End Get
			Set
				SetColumnValue(Columns.P2DataInicio, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P2DataInicioHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P2DataInicio).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P2DataInicio)
				If Not value Then
					SetColumnValue(Columns.P2DataInicio, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P2DataInicio, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P2DataFim")> _
		Public Property P2DataFim() As Date
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.P2DataFim) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P2DataFim))
			End Get
			Set
				SetColumnValue(Columns.P2DataFim, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P2DataFimHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P2DataFim).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P2DataFim)
				If Not value Then
					SetColumnValue(Columns.P2DataFim, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P2DataFim, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P3DataInicio")> _
		Public Property P3DataInicio() As Date
			Get
				' P3DataInicio uses the same fallback. Code that orders or compares period dates
				' sees a missing date as 1 January 1900, earlier than any stored date after it.
				Return If(GetColumnValue(Of DateTime?)(Columns.P3DataInicio) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P3DataInicio))
			End Get
			Set
				SetColumnValue(Columns.P3DataInicio, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P3DataInicioHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P3DataInicio).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P3DataInicio)
				If Not value Then
					SetColumnValue(Columns.P3DataInicio, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P3DataInicio, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P3DataFim")> _
		Public Property P3DataFim() As Date
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.P3DataFim) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P3DataFim))
			End Get
			Set
				SetColumnValue(Columns.P3DataFim, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P3DataFimHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P3DataFim).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P3DataFim)
				If Not value Then
					SetColumnValue(Columns.P3DataFim, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P3DataFim, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' CreatedOn gets the same 1 January 1900 fallback as the period dates. In this
				' class it is set only from a value a caller assigns or passes to Insert or
				' Update.
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.CreatedOn))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Like AnoLectivoX, CreatedBy returns Nothing when the column is null, because it
				' has no fallback.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				' ModifiedOn uses the same date fallback. The shared Update overwrites it with the
				' caller's argument; nothing in this class sets it to the current time.
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.ModifiedOn))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' ModifiedBy is a plain string column. This class writes it only from a caller's
				' value, never from the user name that Insert and Update pass to Save.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("PublicarNotas1P")> _
		Public Property PublicarNotas1P() As Boolean
			Get
				' PublicarNotas1P reads False when the column is null, like every other flag.
				' PublicarNotas1PHasValue is needed to see whether it was ever stored.
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas1P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.PublicarNotas1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PublicarNotas1PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas1P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.PublicarNotas1P)
				If Not value Then
					SetColumnValue(Columns.PublicarNotas1P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.PublicarNotas1P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("PublicarNotas2P")> _
		Public Property PublicarNotas2P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas2P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.PublicarNotas2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PublicarNotas2PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas2P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.PublicarNotas2P)
				If Not value Then
					SetColumnValue(Columns.PublicarNotas2P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.PublicarNotas2P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("PublicarNotas3P")> _
		Public Property PublicarNotas3P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas3P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.PublicarNotas3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PublicarNotas3PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.PublicarNotas3P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.PublicarNotas3P)
				If Not value Then
					SetColumnValue(Columns.PublicarNotas3P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.PublicarNotas3P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearNotas1P")> _
		Public Property BloquearNotas1P() As Boolean
			Get
				' Code that acts only on True treats a null BloquearNotas1P the same as a stored
				' False, because both read False here.
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas1P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearNotas1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearNotas1PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas1P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearNotas1P)
				If Not value Then
					SetColumnValue(Columns.BloquearNotas1P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearNotas1P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearNotas2P")> _
		Public Property BloquearNotas2P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas2P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearNotas2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearNotas2PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas2P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearNotas2P)
				If Not value Then
					SetColumnValue(Columns.BloquearNotas2P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearNotas2P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearNotas3P")> _
		Public Property BloquearNotas3P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas3P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearNotas3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearNotas3PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNotas3P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearNotas3P)
				If Not value Then
					SetColumnValue(Columns.BloquearNotas3P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearNotas3P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearSinteses1P")> _
		Public Property BloquearSinteses1P() As Boolean
			Get
				' BloquearSinteses1P has the same null-to-False reading as the other flags.
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses1P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearSinteses1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearSinteses1PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses1P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearSinteses1P)
				If Not value Then
					SetColumnValue(Columns.BloquearSinteses1P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearSinteses1P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearSinteses2P")> _
		Public Property BloquearSinteses2P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses2P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearSinteses2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearSinteses2PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses2P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearSinteses2P)
				If Not value Then
					SetColumnValue(Columns.BloquearSinteses2P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearSinteses2P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearSinteses3P")> _
		Public Property BloquearSinteses3P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses3P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearSinteses3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearSinteses3PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearSinteses3P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearSinteses3P)
				If Not value Then
					SetColumnValue(Columns.BloquearSinteses3P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearSinteses3P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("P1DataFimIntercalar")> _
		Public Property P1DataFimIntercalar() As Date
			Get
				' P1DataFimIntercalar uses the same 1 January 1900 fallback as the other date
				' columns, read from index 25.
				Return If(GetColumnValue(Of DateTime?)(Columns.P1DataFimIntercalar) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P1DataFimIntercalar))
			End Get
			Set
				SetColumnValue(Columns.P1DataFimIntercalar, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P1DataFimIntercalarHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P1DataFimIntercalar).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P1DataFimIntercalar)
				If Not value Then
					SetColumnValue(Columns.P1DataFimIntercalar, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P1DataFimIntercalar, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P2DataFimIntercalar")> _
		Public Property P2DataFimIntercalar() As Date
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.P2DataFimIntercalar) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P2DataFimIntercalar))
			End Get
			Set
				SetColumnValue(Columns.P2DataFimIntercalar, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P2DataFimIntercalarHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P2DataFimIntercalar).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P2DataFimIntercalar)
				If Not value Then
					SetColumnValue(Columns.P2DataFimIntercalar, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P2DataFimIntercalar, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("P3DataFimIntercalar")> _
		Public Property P3DataFimIntercalar() As Date
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.P3DataFimIntercalar) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.P3DataFimIntercalar))
			End Get
			Set
				SetColumnValue(Columns.P3DataFimIntercalar, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property P3DataFimIntercalarHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.P3DataFimIntercalar).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of DateTime?)(Columns.P3DataFimIntercalar)
				If Not value Then
					SetColumnValue(Columns.P3DataFimIntercalar, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.P3DataFimIntercalar, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearPropostas1P")> _
		Public Property BloquearPropostas1P() As Boolean
			Get
				' BloquearPropostas1P folds null into False like the other flag getters.
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas1P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearPropostas1P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearPropostas1PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas1P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearPropostas1P)
				If Not value Then
					SetColumnValue(Columns.BloquearPropostas1P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearPropostas1P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearPropostas2P")> _
		Public Property BloquearPropostas2P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas2P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearPropostas2P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearPropostas2PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas2P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearPropostas2P)
				If Not value Then
					SetColumnValue(Columns.BloquearPropostas2P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearPropostas2P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearPropostas3P")> _
		Public Property BloquearPropostas3P() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas3P).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearPropostas3P, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearPropostas3PHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearPropostas3P).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearPropostas3P)
				If Not value Then
					SetColumnValue(Columns.BloquearPropostas3P, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearPropostas3P, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("DisponivelParaConsulta")> _
		Public Property DisponivelParaConsulta() As Boolean
			Get
				' Null and False both read False here. DisponivelParaConsultaHasValue is the only
				' property that separates them.
				Return GetColumnValue(Of Boolean?)(Columns.DisponivelParaConsulta).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.DisponivelParaConsulta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DisponivelParaConsultaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.DisponivelParaConsulta).HasValue
			End Get
			Set(value As Boolean)
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.DisponivelParaConsulta)
				If Not value Then
					SetColumnValue(Columns.DisponivelParaConsulta, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.DisponivelParaConsulta, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("BloquearNumOrdemTurma")> _
		Public Property BloquearNumOrdemTurma() As Boolean
			Get
				' This is the last column property, backed by the column at index 32.
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNumOrdemTurma).GetValueOrDefault()
			End Get
			Set
				SetColumnValue(Columns.BloquearNumOrdemTurma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property BloquearNumOrdemTurmaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.BloquearNumOrdemTurma).HasValue
			End Get
			Set(value As Boolean)
				' This is the last HasValue setter and follows the same pattern: False clears the
				' column to null, and True fills a null column with False.
				Dim colValue = GetColumnValue(Of Boolean?)(Columns.BloquearNumOrdemTurma)
				If Not value Then
					SetColumnValue(Columns.BloquearNumOrdemTurma, Nothing)
				ElseIf value And Not colValue.HasValue Then
					SetColumnValue(Columns.BloquearNumOrdemTurma, False)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_AnoLectivoColumn() As TableSchema.TableColumn
			Get
				' Each typed column is looked up by its position, not its name. The position is
				' the order of the schema.Columns.Add calls in GetTableSchema, counting from 0
				' with PK_AnoLectivo. Adding, removing or reordering a column there shifts every
				' index from that point on, and each of these accessors must be renumbered to
				' match.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_Escola, from the second Add call.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoXColumn() As TableSchema.TableColumn
			Get
				' Index 3 is the column named AnoLectivo. The X in this accessor's name comes from
				' the property name, not from the column.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property PeriodoActivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property P1DataInicioColumn() As TableSchema.TableColumn
			Get
				' Index 6 is P1DataInicio, the first of the period date columns.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property P1DataFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property P2DataInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property P2DataFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property P3DataInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property P3DataFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 12 is CreatedOn, the first of the four audit columns.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property PublicarNotas1PColumn() As TableSchema.TableColumn
			Get
				' Index 16 is PublicarNotas1P, which opens the first Boolean group.
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property PublicarNotas2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property PublicarNotas3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearNotas1PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearNotas2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearNotas3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearSinteses1PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearSinteses2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearSinteses3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property P1DataFimIntercalarColumn() As TableSchema.TableColumn
			Get
				' Index 25 is P1DataFimIntercalar. It follows the BloquearSinteses group, not the
				' P1 dates.
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property P2DataFimIntercalarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property P3DataFimIntercalarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearPropostas1PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearPropostas2PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearPropostas3PColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property DisponivelParaConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property BloquearNumOrdemTurmaColumn() As TableSchema.TableColumn
			Get
				' Index 32 is the last entry. Schema.Columns holds 33 entries, so there is no
				' index above 32.
				Return Schema.Columns(32)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' This structure is where the database column names are spelled out. Every property getter
		''' and setter passes one of these fields to GetColumnValue or SetColumnValue, so renaming a
		''' database column means changing both this structure and GetTableSchema.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance field. This field exists
			''' only to meet that rule, since all the column names are Shared.
			''' </summary>
			Dim x as Integer
			
			''' <summary>
			''' The value uses an upper-case PK, unlike the member name Pk_AnoLectivo. It must match
			''' the ColumnName given in GetTableSchema.
			''' </summary>
			Public Shared Pk_AnoLectivo As String = "PK_AnoLectivo"
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared Ano As String = "Ano"
			''' <summary>
			''' The property is AnoLectivoX but the column is "AnoLectivo". Anything that takes a
			''' column name, such as LoadByParam or a Query, needs this field or the literal
			''' "AnoLectivo", not the property name.
			''' </summary>
			Public Shared AnoLectivoX As String = "AnoLectivo"
			Public Shared Activo As String = "Activo"
			Public Shared PeriodoActivo As String = "PeriodoActivo"
			Public Shared P1DataInicio As String = "P1DataInicio"
			Public Shared P1DataFim As String = "P1DataFim"
			Public Shared P2DataInicio As String = "P2DataInicio"
			Public Shared P2DataFim As String = "P2DataFim"
			Public Shared P3DataInicio As String = "P3DataInicio"
			Public Shared P3DataFim As String = "P3DataFim"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared PublicarNotas1P As String = "PublicarNotas1P"
			Public Shared PublicarNotas2P As String = "PublicarNotas2P"
			Public Shared PublicarNotas3P As String = "PublicarNotas3P"
			Public Shared BloquearNotas1P As String = "BloquearNotas1P"
			Public Shared BloquearNotas2P As String = "BloquearNotas2P"
			Public Shared BloquearNotas3P As String = "BloquearNotas3P"
			Public Shared BloquearSinteses1P As String = "BloquearSinteses1P"
			Public Shared BloquearSinteses2P As String = "BloquearSinteses2P"
			Public Shared BloquearSinteses3P As String = "BloquearSinteses3P"
			Public Shared P1DataFimIntercalar As String = "P1DataFimIntercalar"
			Public Shared P2DataFimIntercalar As String = "P2DataFimIntercalar"
			Public Shared P3DataFimIntercalar As String = "P3DataFimIntercalar"
			Public Shared BloquearPropostas1P As String = "BloquearPropostas1P"
			Public Shared BloquearPropostas2P As String = "BloquearPropostas2P"
			Public Shared BloquearPropostas3P As String = "BloquearPropostas3P"
			Public Shared DisponivelParaConsulta As String = "DisponivelParaConsulta"
			''' <summary>
			''' This is the last name and matches the column at index 32.
			''' </summary>
			Public Shared BloquearNumOrdemTurma As String = "BloquearNumOrdemTurma"
		End Structure
		
		#End Region
		
		#Region "Shared Insert"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Escola As Integer,varAno As Integer,varAnoLectivoX As String,varActivo As Boolean,varPeriodoActivo As Integer,varP1DataInicio As DateTime,varP1DataFim As DateTime,varP2DataInicio As DateTime,varP2DataFim As DateTime,varP3DataInicio As DateTime,varP3DataFim As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varPublicarNotas1P As Boolean,varPublicarNotas2P As Boolean,varPublicarNotas3P As Boolean,varBloquearNotas1P As Boolean,varBloquearNotas2P As Boolean,varBloquearNotas3P As Boolean,varBloquearSinteses1P As Boolean,varBloquearSinteses2P As Boolean,varBloquearSinteses3P As Boolean,varP1DataFimIntercalar As DateTime,varP2DataFimIntercalar As DateTime,varP3DataFimIntercalar As DateTime,varBloquearPropostas1P As Boolean,varBloquearPropostas2P As Boolean,varBloquearPropostas3P As Boolean,varDisponivelParaConsulta As Boolean,varBloquearNumOrdemTurma As Boolean)
			' Pk_AnoLectivo is never set here because the column is auto-increment and the
			' database assigns it. All other columns are written from the arguments, so this
			' method cannot leave any of them null.
			Dim item As New AnoLectivo()
			
			' Each setter stores a value, so this method cannot produce a null Fk_Escola, Ano,
			' flag or date. Such a row needs an AnoLectivo built directly, with the wanted columns
			' cleared through their HasValue properties before Save.
			item.Fk_Escola = varFk_Escola
			
			item.Ano = varAno
			
			item.AnoLectivoX = varAnoLectivoX
			
			item.Activo = varActivo
			
			item.PeriodoActivo = varPeriodoActivo
			
			' Date arguments are stored as given. A passed 1 January 1900 is saved as a real value
			' but reads back the same as a missing date.
			item.P1DataInicio = varP1DataInicio
			
			item.P1DataFim = varP1DataFim
			
			item.P2DataInicio = varP2DataInicio
			
			item.P2DataFim = varP2DataFim
			
			item.P3DataInicio = varP3DataInicio
			
			item.P3DataFim = varP3DataFim
			
			' The audit columns are taken from the caller's arguments like any other value, so the
			' caller supplies CreatedOn, CreatedBy, ModifiedOn and ModifiedBy.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' Each flag is stored as the True or False passed in, so an inserted row has no null
			' flags.
			item.PublicarNotas1P = varPublicarNotas1P
			
			item.PublicarNotas2P = varPublicarNotas2P
			
			item.PublicarNotas3P = varPublicarNotas3P
			
			item.BloquearNotas1P = varBloquearNotas1P
			
			item.BloquearNotas2P = varBloquearNotas2P
			
			item.BloquearNotas3P = varBloquearNotas3P
			
			item.BloquearSinteses1P = varBloquearSinteses1P
			
			item.BloquearSinteses2P = varBloquearSinteses2P
			
			item.BloquearSinteses3P = varBloquearSinteses3P
			
			item.P1DataFimIntercalar = varP1DataFimIntercalar
			
			item.P2DataFimIntercalar = varP2DataFimIntercalar
			
			item.P3DataFimIntercalar = varP3DataFimIntercalar
			
			item.BloquearPropostas1P = varBloquearPropostas1P
			
			item.BloquearPropostas2P = varBloquearPropostas2P
			
			item.BloquearPropostas3P = varBloquearPropostas3P
			
			item.DisponivelParaConsulta = varDisponivelParaConsulta
			
			item.BloquearNumOrdemTurma = varBloquearNumOrdemTurma
			
			' HttpContext.Current is Nothing outside a web request, for example on a background
			' thread. In that case the thread principal's name is passed to Save as the acting
			' user instead.
			If(HttpContext.Current IsNot Nothing)then
				' The name handed to Save comes from the request's user. This method does not copy
				' it into CreatedBy or ModifiedBy, which take the varCreatedBy and varModifiedBy
				' arguments.
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Shared Update"
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_AnoLectivo As Integer,varFk_Escola As Integer,varAno As Integer,varAnoLectivoX As String,varActivo As Boolean,varPeriodoActivo As Integer,varP1DataInicio As DateTime,varP1DataFim As DateTime,varP2DataInicio As DateTime,varP2DataFim As DateTime,varP3DataInicio As DateTime,varP3DataFim As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varPublicarNotas1P As Boolean,varPublicarNotas2P As Boolean,varPublicarNotas3P As Boolean,varBloquearNotas1P As Boolean,varBloquearNotas2P As Boolean,varBloquearNotas3P As Boolean,varBloquearSinteses1P As Boolean,varBloquearSinteses2P As Boolean,varBloquearSinteses3P As Boolean,varP1DataFimIntercalar As DateTime,varP2DataFimIntercalar As DateTime,varP3DataFimIntercalar As DateTime,varBloquearPropostas1P As Boolean,varBloquearPropostas2P As Boolean,varBloquearPropostas3P As Boolean,varDisponivelParaConsulta As Boolean,varBloquearNumOrdemTurma As Boolean)
			' Builds a fresh object instead of loading the row, so every one of the 32 columns
			' takes the value passed in, including CreatedOn and CreatedBy. A caller that only
			' means to change one flag must pass back the stored values for all the others. None
			' of the parameters can be Nothing, so a column that was null before is saved as 0,
			' False or 1 January 1900 afterwards.
			Dim item As New AnoLectivo()
			
				' The key decides which row is written. For example, Update(7, ...) writes to the
				' row whose PK_AnoLectivo is 7.
				item.Pk_AnoLectivo = varPk_AnoLectivo
			
				item.Fk_Escola = varFk_Escola
			
				item.Ano = varAno
			
				item.AnoLectivoX = varAnoLectivoX
			
				item.Activo = varActivo
			
				item.PeriodoActivo = varPeriodoActivo
			
				item.P1DataInicio = varP1DataInicio
			
				item.P1DataFim = varP1DataFim
			
				item.P2DataInicio = varP2DataInicio
			
				item.P2DataFim = varP2DataFim
			
				item.P3DataInicio = varP3DataInicio
			
				item.P3DataFim = varP3DataFim
			
				' CreatedOn and CreatedBy are overwritten on every update with whatever the caller
				' passes. Passing new values therefore changes the recorded creation details of an
				' existing row.
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				' ModifiedBy comes from the caller, not from the user name given to Save.
				item.ModifiedBy = varModifiedBy
			
				item.PublicarNotas1P = varPublicarNotas1P
			
				item.PublicarNotas2P = varPublicarNotas2P
			
				item.PublicarNotas3P = varPublicarNotas3P
			
				item.BloquearNotas1P = varBloquearNotas1P
			
				item.BloquearNotas2P = varBloquearNotas2P
			
				item.BloquearNotas3P = varBloquearNotas3P
			
				item.BloquearSinteses1P = varBloquearSinteses1P
			
				item.BloquearSinteses2P = varBloquearSinteses2P
			
				item.BloquearSinteses3P = varBloquearSinteses3P
			
				item.P1DataFimIntercalar = varP1DataFimIntercalar
			
				item.P2DataFimIntercalar = varP2DataFimIntercalar
			
				item.P3DataFimIntercalar = varP3DataFimIntercalar
			
				item.BloquearPropostas1P = varBloquearPropostas1P
			
				item.BloquearPropostas2P = varBloquearPropostas2P
			
				item.BloquearPropostas3P = varBloquearPropostas3P
			
				item.DisponivelParaConsulta = varDisponivelParaConsulta
			
				' This is the last of the 33 assignments, so every column, the key included, holds
				' a caller's value and none is left at its default when Save runs.
				item.BloquearNumOrdemTurma = varBloquearNumOrdemTurma
			
			' Without this the object stays marked new from the constructor, and Save would insert
			' a second row instead of updating the one whose key is varPk_AnoLectivo.
			item.IsNew = false
			' The user name is chosen the same way as in Insert: the request's user inside a web
			' request, the thread principal otherwise.
			If(HttpContext.Current IsNot Nothing)then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
	End Class
	
End Namespace
