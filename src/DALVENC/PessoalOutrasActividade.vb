' Maps the PessoalOutrasActividades table to a SubSonic active-record class, so that each instance
' holds one row. Column values live in the base class and are read and written through
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Every
' constructor first calls SetSQLProps, which builds the table schema once and registers it with
' the SubSonicProviderVencimentosP provider before any load or save uses it. Nullable number and
' date columns are exposed twice: once as a plain property that substitutes 0 or 1 January 1900
' for NULL, and once as a HasValue flag that tells NULL apart and can clear or seed the column.
' The shared Insert and Update helpers fill a fresh instance from arguments and save it under the
' current web or thread user name, while the shared column accessors return schema columns by
' position.
Imports SubSonic
Imports System
Imports System.Data
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

	''' <summary>
	''' Serializable, together with the XmlAttribute and XmlIgnore marks on the properties, lets a
	''' row be serialized; the XML form carries column values as attributes and leaves out the
	''' HasValue flags.
	''' </summary>
	<Serializable()> _
	Public Class PessoalOutrasActividade
		Inherits ActiveRecord(Of PessoalOutrasActividade)
		#Region " .ctors and Default Settings "
		
		''' <summary>
		''' Creates an unsaved row: code-side defaults from SetDefaults are applied first, then
		''' MarkNew flags the instance so that a later Save inserts it rather than updating an
		''' existing row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults, and it runs
		''' ForceDefaults only when useDatabaseDefaults is True, so passing False applies neither
		''' kind of default before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
	
		''' <summary>
		''' Wraps the base SetDefaults so that the constructors which apply code-side defaults share
		''' one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value, the ID column; defaults are set first
		''' and are then replaced by whatever the load reads.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults
			LoadByKey(keyID)			
		End Sub
		
		''' <summary>
		''' Loads a row by matching columnName against columnValue; columnName should be one of the
		''' Columns structure names so that it matches a column declared in the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults
			LoadByParam(columnName,columnValue)		
		End Sub
		
		''' <summary>
		''' Called at the start of every constructor and from Schema, so the table definition exists
		''' before any column access; GetTableSchema does its work only while IsSchemaInitialized is
		''' False.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region " Schema and Query Accessor "
		
		''' <summary>
		''' Shared entry point for the table definition: it builds the definition on first use while
		''' BaseSchema is still Nothing, so CreateQuery and the column accessors work even before
		''' any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
			If (BaseSchema Is Nothing) Then
				SetSQLProps
			End If
			Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the column list in a fixed order, and the positional column accessors further
		''' down rely on that order; inserting, removing or reordering an Add here shifts the index
		''' of every column after it.
		''' </summary>
		Private Shared Sub GetTableSchema()           
			' Guards the whole build so it runs once; later calls leave the existing BaseSchema in
			' place.
			If Not IsSchemaInitialized Then        	
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("PessoalOutrasActividades", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				' Starts an empty collection that the Add calls below fill in declaration order.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' Queries built from this schema address the table under the dbo schema name.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 0 in Schema.Columns; it is nullable and not marked as a key of any kind,
				' so the schema alone does not tie it to another table.
				colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
				colvarFk_Pessoal.DataType = DbType.Int32
				colvarFk_Pessoal.MaxLength = 0
				colvarFk_Pessoal.AutoIncrement = false
				colvarFk_Pessoal.IsNullable = true
				colvarFk_Pessoal.IsPrimaryKey = false
				colvarFk_Pessoal.IsForeignKey = false
				colvarFk_Pessoal.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarFk_Pessoal)
				
				Dim colvarCargo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCargo.ColumnName = "Cargo"
				colvarCargo.DataType = DbType.String
				' Cargo, Estabelecimento and CargoOutro each carry a 255-character limit, while
				' the user-name audit columns further down carry 100.
				colvarCargo.MaxLength = 255
				colvarCargo.AutoIncrement = false
				colvarCargo.IsNullable = true
				colvarCargo.IsPrimaryKey = false
				colvarCargo.IsForeignKey = false
				colvarCargo.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarCargo)
				
				Dim colvarEstabelecimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEstabelecimento.ColumnName = "Estabelecimento"
				colvarEstabelecimento.DataType = DbType.String
				colvarEstabelecimento.MaxLength = 255
				colvarEstabelecimento.AutoIncrement = false
				colvarEstabelecimento.IsNullable = true
				colvarEstabelecimento.IsPrimaryKey = false
				colvarEstabelecimento.IsForeignKey = false
				colvarEstabelecimento.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarEstabelecimento)
				
				Dim colvarNomeacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNomeacao.ColumnName = "Nomeacao"
				' Nomeacao and Exoneracao are nullable date columns; their properties report NULL
				' as 1 January 1900.
				colvarNomeacao.DataType = DbType.DateTime
				colvarNomeacao.MaxLength = 0
				colvarNomeacao.AutoIncrement = false
				colvarNomeacao.IsNullable = true
				colvarNomeacao.IsPrimaryKey = false
				colvarNomeacao.IsForeignKey = false
				colvarNomeacao.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarNomeacao)
				
				Dim colvarExoneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarExoneracao.ColumnName = "Exoneracao"
				colvarExoneracao.DataType = DbType.DateTime
				colvarExoneracao.MaxLength = 0
				colvarExoneracao.AutoIncrement = false
				colvarExoneracao.IsNullable = true
				colvarExoneracao.IsPrimaryKey = false
				colvarExoneracao.IsForeignKey = false
				colvarExoneracao.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarExoneracao)
				
				Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarObservacoes.ColumnName = "Observacoes"
				' Observacoes is a string column with a far larger length limit than the other
				' text columns.
				colvarObservacoes.DataType = DbType.String
				colvarObservacoes.MaxLength = 1073741823
				colvarObservacoes.AutoIncrement = false
				colvarObservacoes.IsNullable = true
				colvarObservacoes.IsPrimaryKey = false
				colvarObservacoes.IsForeignKey = false
				colvarObservacoes.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarObservacoes)
				
				Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCodME.ColumnName = "CodME"
				colvarCodME.DataType = DbType.Int32
				colvarCodME.MaxLength = 0
				colvarCodME.AutoIncrement = false
				colvarCodME.IsNullable = true
				colvarCodME.IsPrimaryKey = false
				colvarCodME.IsForeignKey = false
				colvarCodME.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarCodME)
				
				Dim colvarHorasSemanais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarHorasSemanais.ColumnName = "HorasSemanais"
				colvarHorasSemanais.DataType = DbType.Int32
				colvarHorasSemanais.MaxLength = 0
				colvarHorasSemanais.AutoIncrement = false
				colvarHorasSemanais.IsNullable = true
				colvarHorasSemanais.IsPrimaryKey = false
				colvarHorasSemanais.IsForeignKey = false
				colvarHorasSemanais.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarHorasSemanais)
				
				Dim colvarCargoOutro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCargoOutro.ColumnName = "CargoOutro"
				colvarCargoOutro.DataType = DbType.String
				colvarCargoOutro.MaxLength = 255
				colvarCargoOutro.AutoIncrement = false
				colvarCargoOutro.IsNullable = true
				colvarCargoOutro.IsPrimaryKey = false
				colvarCargoOutro.IsForeignKey = false
				colvarCargoOutro.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarCargoOutro)
				
				Dim colvarHorasContratoME As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarHorasContratoME.ColumnName = "HorasContratoME"
				' The only Double column; its property falls back to 0.0 on NULL.
				colvarHorasContratoME.DataType = DbType.Double
				colvarHorasContratoME.MaxLength = 0
				colvarHorasContratoME.AutoIncrement = false
				colvarHorasContratoME.IsNullable = true
				colvarHorasContratoME.IsPrimaryKey = false
				colvarHorasContratoME.IsForeignKey = false
				colvarHorasContratoME.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarHorasContratoME)
				
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The schema name is upper-case ID, which is why Columns.Id holds "ID" rather than
				' "Id".
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				' The database assigns the key on insert, which is why Insert never sets Id while
				' Update must.
				colvarId.AutoIncrement = True
				' The only non-nullable column, so its property reads it as a plain Integer and
				' has no HasValue companion.
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarId)
				
				' CreatedOn through DeletedBy occupy indices 11 to 16 and are declared here like
				' any other nullable column.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString marks the user-name columns as non-Unicode text, unlike the String
				' columns above.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				
				schemaTable.Columns.Add(colvarDeletedBy)
				
				
				' BaseSchema is assigned only after every column has been added, and the same
				' table is then registered under the provider name used to create it, so the
				' provider can resolve later queries on PessoalOutrasActividades.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalOutrasActividades",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Returns a query bound to this table; going through Schema ensures the table definition
		''' is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region " Props "
		
		''' <summary>
		''' Reads through a nullable so that NULL becomes 0, which means a stored 0 and NULL look
		''' the same here; check Fk_PessoalHasValue to tell them apart. The setter takes an Integer,
		''' so it always writes a number and never NULL.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				Dim varFk_Pessoal As Integer
				Dim nullableFk_Pessoal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not nullableFk_Pessoal.HasValue Then
                    varFk_Pessoal = 0
                Else
                    varFk_Pessoal = nullableFk_Pessoal.Value
                End If
                Return varFk_Pessoal
			End Get
			Set
				SetColumnValue(Columns.Fk_Pessoal, Value)
			End Set
		End Property
				
		''' <summary>
		''' XmlIgnore keeps this flag out of XML output; only the value attribute is serialized.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
               Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
			End Get
			Set
               Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
               ' False clears the column to NULL. True seeds 0 only when the column is currently
               ' NULL, so an existing value survives: with Fk_Pessoal at 42, setting True leaves
               ' 42, while with NULL it stores 0.
               If (Not value) Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.Fk_Pessoal, 0)
                    End If
               End If
			End Set
		End Property
		
		''' <summary>
		''' String columns need no HasValue flag, because NULL comes back from the getter as
		''' Nothing.
		''' </summary>
		<XmlAttribute("Cargo")> _
		Public Property Cargo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Cargo)								   
			End Get
			Set
				SetColumnValue(Columns.Cargo, Value)
			End Set
		End Property
		
		<XmlAttribute("Estabelecimento")> _
		Public Property Estabelecimento() As String
			Get
				Return GetColumnValue(Of String)(Columns.Estabelecimento)								   
			End Get
			Set
				SetColumnValue(Columns.Estabelecimento, Value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 1 January 1900, so a caller cannot tell a stored 1 January 1900 from NULL
		''' without NomeacaoHasValue.
		''' </summary>
		<XmlAttribute("Nomeacao")> _
		Public Property Nomeacao() As DateTime
			Get
                Dim varNomeacao As DateTime
                Dim nullableNomeacao As DateTime? = GetColumnValue(Of DateTime?)(Columns.Nomeacao)
                If Not nullableNomeacao.HasValue Then
                    varNomeacao = New DateTime(1900, 1, 1)
                Else
                    varNomeacao = nullableNomeacao.Value
                End If
                Return varNomeacao
			End Get
			Set
				SetColumnValue(Columns.Nomeacao, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property NomeacaoHasValue() As Boolean
			Get
               Return GetColumnValue(Of DateTime?)(Columns.Nomeacao).HasValue
			End Get
			Set
               Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Nomeacao)
               If (Not value) Then
                    SetColumnValue(Columns.Nomeacao, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         ' Seeds the same date that the getter reports for NULL, so the visible
                         ' Nomeacao value does not change; only NomeacaoHasValue turns True.
                         SetColumnValue(Columns.Nomeacao, New DateTime(1900,1,1))
                    End If
               End If
			End Set
		End Property
		
		''' <summary>
		''' Same NULL handling as Nomeacao: NULL reads as 1 January 1900, and ExoneracaoHasValue
		''' distinguishes the two cases.
		''' </summary>
		<XmlAttribute("Exoneracao")> _
		Public Property Exoneracao() As DateTime
			Get
                Dim varExoneracao As DateTime
                Dim nullableExoneracao As DateTime? = GetColumnValue(Of DateTime?)(Columns.Exoneracao)
                If Not nullableExoneracao.HasValue Then
                    varExoneracao = New DateTime(1900, 1, 1)
                Else
                    varExoneracao = nullableExoneracao.Value
                End If
                Return varExoneracao
			End Get
			Set
				SetColumnValue(Columns.Exoneracao, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property ExoneracaoHasValue() As Boolean
			Get
               Return GetColumnValue(Of DateTime?)(Columns.Exoneracao).HasValue
			End Get
			Set
               Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Exoneracao)
               If (Not value) Then
                    SetColumnValue(Columns.Exoneracao, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.Exoneracao, New DateTime(1900,1,1))
                    End If
               End If
			End Set
		End Property
		
		<XmlAttribute("Observacoes")> _
		Public Property Observacoes() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacoes)								   
			End Get
			Set
				SetColumnValue(Columns.Observacoes, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as Fk_Pessoal: NULL reads as 0, and CodMEHasValue is the way to detect it.
		''' </summary>
		<XmlAttribute("CodME")> _
		Public Property CodME() As Integer
			Get
				Dim varCodME As Integer
				Dim nullableCodME As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
                If Not nullableCodME.HasValue Then
                    varCodME = 0
                Else
                    varCodME = nullableCodME.Value
                End If
                Return varCodME
			End Get
			Set
				SetColumnValue(Columns.CodME, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property CodMEHasValue() As Boolean
			Get
               Return GetColumnValue(Of Integer?)(Columns.CodME).HasValue
			End Get
			Set
               Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
               ' Clearing writes NULL; setting True keeps any existing code and seeds 0 only when
               ' the column is NULL.
               If (Not value) Then
                    SetColumnValue(Columns.CodME, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.CodME, 0)
                    End If
               End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, so zero weekly hours and an unknown value look alike unless
		''' HorasSemanaisHasValue is checked.
		''' </summary>
		<XmlAttribute("HorasSemanais")> _
		Public Property HorasSemanais() As Integer
			Get
				Dim varHorasSemanais As Integer
				Dim nullableHorasSemanais As Integer? = GetColumnValue(Of Integer?)(Columns.HorasSemanais)
                If Not nullableHorasSemanais.HasValue Then
                    varHorasSemanais = 0
                Else
                    varHorasSemanais = nullableHorasSemanais.Value
                End If
                Return varHorasSemanais
			End Get
			Set
				SetColumnValue(Columns.HorasSemanais, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property HorasSemanaisHasValue() As Boolean
			Get
               Return GetColumnValue(Of Integer?)(Columns.HorasSemanais).HasValue
			End Get
			Set
               Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.HorasSemanais)
               If (Not value) Then
                    SetColumnValue(Columns.HorasSemanais, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.HorasSemanais, 0)
                    End If
               End If
			End Set
		End Property
		
		<XmlAttribute("CargoOutro")> _
		Public Property CargoOutro() As String
			Get
				Return GetColumnValue(Of String)(Columns.CargoOutro)								   
			End Get
			Set
				SetColumnValue(Columns.CargoOutro, Value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0.0; use HorasContratoMEHasValue to distinguish it from a stored zero.
		''' </summary>
		<XmlAttribute("HorasContratoME")> _
		Public Property HorasContratoME() As Double
			Get
                Dim varHorasContratoME As Double
                Dim nullableHorasContratoME As Double? = GetColumnValue(Of Double?)(Columns.HorasContratoME)
                If Not nullableHorasContratoME.HasValue Then
                    varHorasContratoME = 0.0
                Else
                    varHorasContratoME = nullableHorasContratoME.Value
                End If
                Return varHorasContratoME
			End Get
			Set
				SetColumnValue(Columns.HorasContratoME, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property HorasContratoMEHasValue() As Boolean
			Get
               Return GetColumnValue(Of Double?)(Columns.HorasContratoME).HasValue
			End Get
			Set
               Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.HorasContratoME)
               If (Not value) Then
                    SetColumnValue(Columns.HorasContratoME, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.HorasContratoME, 0)
                    End If
               End If
			End Set
		End Property
		
		''' <summary>
		''' Read directly as Integer because ID is not nullable.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)								   
			End Get
			Set
				SetColumnValue(Columns.Id, Value)
			End Set
		End Property
		
		''' <summary>
		''' The audit date properties follow the same 1 January 1900 fallback as Nomeacao.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
                Dim varCreatedOn As DateTime
                Dim nullableCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not nullableCreatedOn.HasValue Then
                    varCreatedOn = New DateTime(1900, 1, 1)
                Else
                    varCreatedOn = nullableCreatedOn.Value
                End If
                Return varCreatedOn
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
               Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set
               Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
               If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                    End If
               End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)								   
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
                Dim varModifiedOn As DateTime
                Dim nullableModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not nullableModifiedOn.HasValue Then
                    varModifiedOn = New DateTime(1900, 1, 1)
                Else
                    varModifiedOn = nullableModifiedOn.Value
                End If
                Return varModifiedOn
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
               Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set
               Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
               If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                    End If
               End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)								   
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' With DeletedOn NULL this getter returns 1 January 1900, so code testing for a deletion
		''' date should use DeletedOnHasValue rather than compare this value.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
                Dim varDeletedOn As DateTime
                Dim nullableDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not nullableDeletedOn.HasValue Then
                    varDeletedOn = New DateTime(1900, 1, 1)
                Else
                    varDeletedOn = nullableDeletedOn.Value
                End If
                Return varDeletedOn
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property
				
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
               Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
			End Get
			Set
               Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
               If (Not value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
               Else
                    If (value And Not currentValue.HasValue) Then
                         SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
                    End If
               End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)								   
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property
		
		#End Region
		
		#Region " Methods "
		
		''' <summary>
		''' Creates and saves a new row from the argument values; ID is not set because the database
		''' assigns it. The date and number parameters are non-nullable, so each of those columns is
		''' written with a value and this helper cannot store NULL in them; to keep NULL there,
		''' build an instance and use its HasValue flags.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Pessoal As Integer,ByVal varCargo As String,ByVal varEstabelecimento As String,ByVal varNomeacao As DateTime,ByVal varExoneracao As DateTime,ByVal varObservacoes As String,ByVal varCodME As Integer,ByVal varHorasSemanais As Integer,ByVal varCargoOutro As String,ByVal varHorasContratoME As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			' The parameterless constructor applies defaults and marks the row as new, so the Save
			' below inserts.
			Dim item As New PessoalOutrasActividade()
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.Cargo = varCargo
			
			item.Estabelecimento = varEstabelecimento
			
			item.Nomeacao = varNomeacao
			
			item.Exoneracao = varExoneracao
			
			item.Observacoes = varObservacoes
			
			item.CodME = varCodME
			
			item.HorasSemanais = varHorasSemanais
			
			item.CargoOutro = varCargoOutro
			
			item.HorasContratoME = varHorasContratoME
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		
			' The saving user name comes from the web request when one is active and otherwise
			' from the thread's principal, so this helper also runs outside ASP.NET.
			If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
         Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
         End If
		End Sub
		
		''' <summary>
		''' Writes every argument into the row identified by varId. Because all columns are
		''' assigned, a caller must pass the current values of any columns it does not mean to
		''' change, and the same no-NULL limit as Insert applies to the date and number columns.
		''' </summary>
		Public Shared Sub Update(ByVal varFk_Pessoal As Integer,ByVal varCargo As String,ByVal varEstabelecimento As String,ByVal varNomeacao As DateTime,ByVal varExoneracao As DateTime,ByVal varObservacoes As String,ByVal varCodME As Integer,ByVal varHorasSemanais As Integer,ByVal varCargoOutro As String,ByVal varHorasContratoME As Double,ByVal varId As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			' No load happens here; the instance is built from the arguments alone.
			Dim item As New PessoalOutrasActividade()
			
				item.Fk_Pessoal = varFk_Pessoal
				
				item.Cargo = varCargo
				
				item.Estabelecimento = varEstabelecimento
				
				item.Nomeacao = varNomeacao
				
				item.Exoneracao = varExoneracao
				
				item.Observacoes = varObservacoes
				
				item.CodME = varCodME
				
				item.HorasSemanais = varHorasSemanais
				
				item.CargoOutro = varCargoOutro
				
				item.HorasContratoME = varHorasContratoME
				
				' This key selects which existing row the save overwrites.
				item.Id = varId
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' Clearing IsNew turns the following Save into an update of the row with this Id
			' instead of an insert.
			item.IsNew = False
			
		    ' Same choice of user name as in Insert: the web request first, then the thread
		    ' principal.
		    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
         Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
         End If
		End Sub
		
		#End Region
		
		#Region " Columns Struct "
		''' <summary>
		''' Each accessor's index matches the order of the Add calls in GetTableSchema. Fk_Pessoal
		''' was added first, so it is 0; ID was added eleventh, after HorasContratoME, so IdColumn
		''' uses 10.
		''' </summary>
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property EstabelecimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ExoneracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasSemanaisColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CargoOutroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasContratoMEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				' ID sits at 10, between the table's own columns at 0 to 9 and the audit columns
				' at 11 to 16.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Shared column-name strings used as keys for GetColumnValue, SetColumnValue and
		''' LoadByParam; each must equal the ColumnName given in GetTableSchema.
		''' </summary>
		Public Structure Columns
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, and this field
			 ''' meets that rule; the column names themselves are Shared.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Fk_Pessoal As String = "Fk_Pessoal"
			 Public Shared Cargo As String = "Cargo"
			 Public Shared Estabelecimento As String = "Estabelecimento"
			 Public Shared Nomeacao As String = "Nomeacao"
			 Public Shared Exoneracao As String = "Exoneracao"
			 Public Shared Observacoes As String = "Observacoes"
			 Public Shared CodME As String = "CodME"
			 Public Shared HorasSemanais As String = "HorasSemanais"
			 Public Shared CargoOutro As String = "CargoOutro"
			 Public Shared HorasContratoME As String = "HorasContratoME"
			 ''' <summary>
			 ''' Upper-case to match the schema's ID column name.
			 ''' </summary>
			 Public Shared Id As String = "ID"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			End Structure
		#End Region
		
	End Class
End Namespace
