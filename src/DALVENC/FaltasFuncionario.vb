' Maps one row of the dbo.FaltasFuncionarios table to an object that the SubSonic ActiveRecord
' base class can load, track and save. The column list is built once in code, kept as the shared
' BaseSchema and registered with the SubSonicProviderVencimentosP provider. Every constructor, the
' Schema property and CreateQuery go through SetSQLProps, so the schema exists before any row work
' starts. Typed properties read and write column values by the name strings held in the Columns
' structure, and nullable value columns get a paired HasValue property that exposes NULL. The
' shared Insert and Update methods fill a fresh instance from their arguments and save it under
' the current web or thread user name, while the …Column accessors return schema columns by their
' position in the build order.
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FaltasFuncionarios table.
    ''' </summary>
    <Serializable()> _
    Public Class FaltasFuncionario
        Inherits ActiveRecord(Of FaltasFuncionario)
		
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds a new, unsaved row in a fixed order: the schema first, then SetDefaults through
		''' InitSetDefaults, then MarkNew so that a later Save takes the insert path rather than the
		''' update path.
		''' </summary>
		Public Sub New()
		    ' SetSQLProps has to run before defaults or loading, because those steps work against
		    ' the shared schema that it builds on first use.
		    SetSQLProps
			InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults runs in place of SetDefaults. When it is
		''' False, neither defaults step runs, unlike the parameterless constructor, which always
		''' calls SetDefaults. Either way the instance ends up marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        
		
		''' <summary>
		''' Gives the parameterless, keyed and column-value constructors one call site for
		''' SetDefaults. In the loading constructors it runs before the load, so the load starts
		''' from an instance whose defaults are already in place.
		''' </summary>
		Private Sub InitSetDefaults()
		
			SetDefaults()
		End Sub
        
		''' <summary>
		''' Loads an existing row through the primary key column ID. For example, New
		''' FaltasFuncionario(42) asks for the row whose ID is 42. This constructor does not call
		''' MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
            SetSQLProps
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any single column. columnName should be one of the strings in Columns, for
		''' example New FaltasFuncionario(Columns.Id_Funcionario, 7), so that the name matches a
		''' column in the schema built by GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only forwards to GetTableSchema. The IsSchemaInitialized guard there keeps repeated
		''' calls, one per constructor plus any from Schema, from building the column list again.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema
		End Sub
		#End Region

        #Region "Schema Accessor"
        ''' <summary>
        ''' Lazy entry point used by CreateQuery and by every …Column accessor. If BaseSchema is
        ''' still Nothing it builds the schema, so callers can read columns without constructing an
        ''' instance first.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema is Nothing only until GetTableSchema has assigned it, so this branch
				' runs the build at most on the first reads.
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get		
		End Property
        #End Region

		#Region "Schema Access"
        ''' <summary>
        ''' Builds the table description once. Each column is created against tblSchema, given its
        ''' name, DbType, length and flags, then appended. The order of the Add calls therefore
        ''' fixes the positions that the …Column accessors read, running from ID at 0 to
        ''' ObservacoesDaFalta at 28.
        ''' </summary>
        Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
                ' The same table name and provider name are passed to AddSchema at the end of this
                ' block, which keeps the registered lookup consistent with the object built here.
                Dim tblSchema As New TableSchema.Table("FaltasFuncionarios", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				' Starts from an empty collection, so the 29 Add calls below are the complete
				' column list for this table.
				tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"

                ' ID is the only column marked AutoIncrement and primary key, and the only one
                ' with IsNullable False. Every other column below is nullable, which is why the
                ' NULL handling in the properties covers all columns except this one.
                Dim colvarId As New TableSchema.TableColumn(tblSchema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                ' MaxLength 0 is used for every fixed-size type in this schema. Only the
                ' AnsiString columns set a length: 255 for the text fields and 100 for the three
                ' audit user names.
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                tblSchema.Columns.Add(colvarId)

                Dim colvarId_Funcionario As New TableSchema.TableColumn(tblSchema)
                colvarId_Funcionario.ColumnName = "ID_Funcionario"
                colvarId_Funcionario.DataType = DbType.Int32
                colvarId_Funcionario.MaxLength = 0
                colvarId_Funcionario.AutoIncrement = False
                colvarId_Funcionario.IsNullable = True
                colvarId_Funcionario.IsPrimaryKey = False
                colvarId_Funcionario.IsForeignKey = False
                colvarId_Funcionario.IsReadOnly = False
                tblSchema.Columns.Add(colvarId_Funcionario)

                ' Tempo is stored as a Double, while TempoNocturno further down is an Int32. The
                ' matching properties and the Insert and Update parameters use Double and Integer
                ' to mirror those types, so a type change here needs the same change in those
                ' places.
                Dim colvarTempo As New TableSchema.TableColumn(tblSchema)
                colvarTempo.ColumnName = "Tempo"
                colvarTempo.DataType = DbType.Double
                colvarTempo.MaxLength = 0
                colvarTempo.AutoIncrement = False
                colvarTempo.IsNullable = True
                colvarTempo.IsPrimaryKey = False
                colvarTempo.IsForeignKey = False
                colvarTempo.IsReadOnly = False
                tblSchema.Columns.Add(colvarTempo)

                Dim colvarId_Falta As New TableSchema.TableColumn(tblSchema)
                colvarId_Falta.ColumnName = "ID_Falta"
                colvarId_Falta.DataType = DbType.Int32
                colvarId_Falta.MaxLength = 0
                colvarId_Falta.AutoIncrement = False
                colvarId_Falta.IsNullable = True
                colvarId_Falta.IsPrimaryKey = False
                colvarId_Falta.IsForeignKey = False
                colvarId_Falta.IsReadOnly = False
                tblSchema.Columns.Add(colvarId_Falta)

                Dim colvarData_Falta As New TableSchema.TableColumn(tblSchema)
                colvarData_Falta.ColumnName = "Data_Falta"
                colvarData_Falta.DataType = DbType.DateTime
                colvarData_Falta.MaxLength = 0
                colvarData_Falta.AutoIncrement = False
                colvarData_Falta.IsNullable = True
                colvarData_Falta.IsPrimaryKey = False
                colvarData_Falta.IsForeignKey = False
                colvarData_Falta.IsReadOnly = False
                tblSchema.Columns.Add(colvarData_Falta)

                ' AnoCivil is Int16, so its property and the Insert and Update parameters use
                ' Int16. Any value passed in must fit that range, at most 32767.
                Dim colvarAnoCivil As New TableSchema.TableColumn(tblSchema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int16
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                tblSchema.Columns.Add(colvarAnoCivil)

                Dim colvarJustificada As New TableSchema.TableColumn(tblSchema)
                colvarJustificada.ColumnName = "Justificada"
                colvarJustificada.DataType = DbType.Boolean
                colvarJustificada.MaxLength = 0
                colvarJustificada.AutoIncrement = False
                colvarJustificada.IsNullable = True
                colvarJustificada.IsPrimaryKey = False
                colvarJustificada.IsForeignKey = False
                colvarJustificada.IsReadOnly = False
                tblSchema.Columns.Add(colvarJustificada)

                Dim colvarJustificacaoWeb As New TableSchema.TableColumn(tblSchema)
                colvarJustificacaoWeb.ColumnName = "JustificacaoWeb"
                colvarJustificacaoWeb.DataType = DbType.Boolean
                colvarJustificacaoWeb.MaxLength = 0
                colvarJustificacaoWeb.AutoIncrement = False
                colvarJustificacaoWeb.IsNullable = True
                colvarJustificacaoWeb.IsPrimaryKey = False
                colvarJustificacaoWeb.IsForeignKey = False
                colvarJustificacaoWeb.IsReadOnly = False
                tblSchema.Columns.Add(colvarJustificacaoWeb)

                Dim colvarFaltaSegDia As New TableSchema.TableColumn(tblSchema)
                colvarFaltaSegDia.ColumnName = "FaltaSegDia"
                colvarFaltaSegDia.DataType = DbType.Boolean
                colvarFaltaSegDia.MaxLength = 0
                colvarFaltaSegDia.AutoIncrement = False
                colvarFaltaSegDia.IsNullable = True
                colvarFaltaSegDia.IsPrimaryKey = False
                colvarFaltaSegDia.IsForeignKey = False
                colvarFaltaSegDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarFaltaSegDia)

                Dim colvarTempoNocturno As New TableSchema.TableColumn(tblSchema)
                colvarTempoNocturno.ColumnName = "TempoNocturno"
                colvarTempoNocturno.DataType = DbType.Int32
                colvarTempoNocturno.MaxLength = 0
                colvarTempoNocturno.AutoIncrement = False
                colvarTempoNocturno.IsNullable = True
                colvarTempoNocturno.IsPrimaryKey = False
                colvarTempoNocturno.IsForeignKey = False
                colvarTempoNocturno.IsReadOnly = False
                tblSchema.Columns.Add(colvarTempoNocturno)

                Dim colvarDeferido As New TableSchema.TableColumn(tblSchema)
                colvarDeferido.ColumnName = "Deferido"
                colvarDeferido.DataType = DbType.Boolean
                colvarDeferido.MaxLength = 0
                colvarDeferido.AutoIncrement = False
                colvarDeferido.IsNullable = True
                colvarDeferido.IsPrimaryKey = False
                colvarDeferido.IsForeignKey = False
                colvarDeferido.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeferido)

                Dim colvarDataDeferido As New TableSchema.TableColumn(tblSchema)
                colvarDataDeferido.ColumnName = "DataDeferido"
                colvarDataDeferido.DataType = DbType.DateTime
                colvarDataDeferido.MaxLength = 0
                colvarDataDeferido.AutoIncrement = False
                colvarDataDeferido.IsNullable = True
                colvarDataDeferido.IsPrimaryKey = False
                colvarDataDeferido.IsForeignKey = False
                colvarDataDeferido.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataDeferido)

                ' AnsiString is the non-Unicode string type. MaxLength 255 describes
                ' InformServicos, and the String property for this column passes its value through
                ' unchanged, with no length handling of its own.
                Dim colvarInformServicos As New TableSchema.TableColumn(tblSchema)
                colvarInformServicos.ColumnName = "InformServicos"
                colvarInformServicos.DataType = DbType.AnsiString
                colvarInformServicos.MaxLength = 255
                colvarInformServicos.AutoIncrement = False
                colvarInformServicos.IsNullable = True
                colvarInformServicos.IsPrimaryKey = False
                colvarInformServicos.IsForeignKey = False
                colvarInformServicos.IsReadOnly = False
                tblSchema.Columns.Add(colvarInformServicos)

                Dim colvarDataInformServicos As New TableSchema.TableColumn(tblSchema)
                colvarDataInformServicos.ColumnName = "DataInformServicos"
                colvarDataInformServicos.DataType = DbType.DateTime
                colvarDataInformServicos.MaxLength = 0
                colvarDataInformServicos.AutoIncrement = False
                colvarDataInformServicos.IsNullable = True
                colvarDataInformServicos.IsPrimaryKey = False
                colvarDataInformServicos.IsForeignKey = False
                colvarDataInformServicos.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataInformServicos)

                Dim colvarExecutivo As New TableSchema.TableColumn(tblSchema)
                colvarExecutivo.ColumnName = "Executivo"
                colvarExecutivo.DataType = DbType.Boolean
                colvarExecutivo.MaxLength = 0
                colvarExecutivo.AutoIncrement = False
                colvarExecutivo.IsNullable = True
                colvarExecutivo.IsPrimaryKey = False
                colvarExecutivo.IsForeignKey = False
                colvarExecutivo.IsReadOnly = False
                tblSchema.Columns.Add(colvarExecutivo)

                Dim colvarMeioDia As New TableSchema.TableColumn(tblSchema)
                colvarMeioDia.ColumnName = "MeioDia"
                colvarMeioDia.DataType = DbType.Boolean
                colvarMeioDia.MaxLength = 0
                colvarMeioDia.AutoIncrement = False
                colvarMeioDia.IsNullable = True
                colvarMeioDia.IsPrimaryKey = False
                colvarMeioDia.IsForeignKey = False
                colvarMeioDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarMeioDia)

                Dim colvarHoras As New TableSchema.TableColumn(tblSchema)
                colvarHoras.ColumnName = "Horas"
                colvarHoras.DataType = DbType.Double
                colvarHoras.MaxLength = 0
                colvarHoras.AutoIncrement = False
                colvarHoras.IsNullable = True
                colvarHoras.IsPrimaryKey = False
                colvarHoras.IsForeignKey = False
                colvarHoras.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras)

                Dim colvarIdVencimento As New TableSchema.TableColumn(tblSchema)
                colvarIdVencimento.ColumnName = "IdVencimento"
                colvarIdVencimento.DataType = DbType.Int32
                colvarIdVencimento.MaxLength = 0
                colvarIdVencimento.AutoIncrement = False
                colvarIdVencimento.IsNullable = True
                colvarIdVencimento.IsPrimaryKey = False
                colvarIdVencimento.IsForeignKey = False
                colvarIdVencimento.IsReadOnly = False
                tblSchema.Columns.Add(colvarIdVencimento)

                ' Within this class, the CreatedOn through DeletedBy columns are written only
                ' through their properties, which includes the values passed to Insert and Update.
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

                Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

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

                Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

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

                Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)

                Dim colvarRectificarRegistoFalta As New TableSchema.TableColumn(tblSchema)
                colvarRectificarRegistoFalta.ColumnName = "RectificarRegistoFalta"
                colvarRectificarRegistoFalta.DataType = DbType.Boolean
                colvarRectificarRegistoFalta.MaxLength = 0
                colvarRectificarRegistoFalta.AutoIncrement = False
                colvarRectificarRegistoFalta.IsNullable = True
                colvarRectificarRegistoFalta.IsPrimaryKey = False
                colvarRectificarRegistoFalta.IsForeignKey = False
                colvarRectificarRegistoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarRectificarRegistoFalta)

                Dim colvarMotivoFalta As New TableSchema.TableColumn(tblSchema)
                colvarMotivoFalta.ColumnName = "MotivoFalta"
                colvarMotivoFalta.DataType = DbType.AnsiString
                colvarMotivoFalta.MaxLength = 255
                colvarMotivoFalta.AutoIncrement = False
                colvarMotivoFalta.IsNullable = True
                colvarMotivoFalta.IsPrimaryKey = False
                colvarMotivoFalta.IsForeignKey = False
                colvarMotivoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarMotivoFalta)

                ' The column name keeps its upper-case FK prefix, while the property and the
                ' Columns member are spelled Fk_ComunicacaoFalta. Only the Columns string has to
                ' match this name. IsForeignKey is False here, as it is for every column in this
                ' schema.
                Dim colvarFk_ComunicacaoFalta As New TableSchema.TableColumn(tblSchema)
                colvarFk_ComunicacaoFalta.ColumnName = "FK_ComunicacaoFalta"
                colvarFk_ComunicacaoFalta.DataType = DbType.Int32
                colvarFk_ComunicacaoFalta.MaxLength = 0
                colvarFk_ComunicacaoFalta.AutoIncrement = False
                colvarFk_ComunicacaoFalta.IsNullable = True
                colvarFk_ComunicacaoFalta.IsPrimaryKey = False
                colvarFk_ComunicacaoFalta.IsForeignKey = False
                colvarFk_ComunicacaoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_ComunicacaoFalta)

                Dim colvarGrupoRegistoFalta As New TableSchema.TableColumn(tblSchema)
                colvarGrupoRegistoFalta.ColumnName = "GrupoRegistoFalta"
                colvarGrupoRegistoFalta.DataType = DbType.Int32
                colvarGrupoRegistoFalta.MaxLength = 0
                colvarGrupoRegistoFalta.AutoIncrement = False
                colvarGrupoRegistoFalta.IsNullable = True
                colvarGrupoRegistoFalta.IsPrimaryKey = False
                colvarGrupoRegistoFalta.IsForeignKey = False
                colvarGrupoRegistoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarGrupoRegistoFalta)

                Dim colvarObservacoesDaFalta As New TableSchema.TableColumn(tblSchema)
                colvarObservacoesDaFalta.ColumnName = "ObservacoesDaFalta"
                colvarObservacoesDaFalta.DataType = DbType.AnsiString
                colvarObservacoesDaFalta.MaxLength = 255
                colvarObservacoesDaFalta.AutoIncrement = False
                colvarObservacoesDaFalta.IsNullable = True
                colvarObservacoesDaFalta.IsPrimaryKey = False
                colvarObservacoesDaFalta.IsForeignKey = False
                colvarObservacoesDaFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarObservacoesDaFalta)

                ' BaseSchema is assigned only after all 29 columns have been added. From then on
                ' Schema returns it directly, without calling SetSQLProps again.
                BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FaltasFuncionarios",tblSchema)
			End If
		End Sub
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Each call returns a new SubSonic.Query bound to this table's schema. Because it goes
		''' through Schema, the first query also triggers the schema build if no instance has done
		''' so yet.
		''' </summary>
		Public Shared Function CreateQuery() As SubSonic.Query
			Return New SubSonic.Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		 
		''' <summary>
		''' Maps to the identity column ID. Insert leaves it unset so the database assigns it, while
		''' Update sets it so that Save knows which row to write.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer 
			Get
				' Read as a plain Integer with no HasValue pair, because ID is the one column the
				' schema declares non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Id_Funcionario column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property Id_FuncionarioHasValue As Boolean
			Get
				' Id_Funcionario's getter relies on this check to choose between the stored value
				' and 0.
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Funcionario).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Turns a flag into a column change. False always stores NULL. True stores 0 only
				' when the column is currently NULL and leaves an existing value alone. For
				' example, with 12 stored, setting True keeps 12; with NULL stored, setting True
				' gives 0.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Funcionario).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Id_Funcionario, Nothing)
					Exit Property
				End If
				' hasValue was read before any write, so this test reflects the column as it was
				' when the setter was entered.
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Id_Funcionario, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Id_Funcionario")> _
		Public Property Id_Funcionario As Integer 
			Get
				' NULL reads as 0, so 0 and NULL look identical through this property; use
				' Id_FuncionarioHasValue to tell them apart. The column is read twice, once inside
				' the HasValue check and once for the value itself.
				Return If(Id_FuncionarioHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Funcionario).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				' Any assignment here stores a non-NULL value, including 0. Setting the column to
				' NULL is done only through Id_FuncionarioHasValue = False.
				SetColumnValue(Columns.Id_Funcionario, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Tempo column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property TempoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Tempo).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same pattern as Id_FuncionarioHasValue: False writes NULL, and True over NULL
				' writes 0, which Tempo then reads back as 0.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Double))(Columns.Tempo).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Tempo, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Tempo, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Tempo")> _
		Public Property Tempo As Double 
			Get
				' CType(Nothing, Double) is 0, so a NULL Tempo and a stored 0 return the same
				' value. Check TempoHasValue when the difference matters, for example before
				' summing times.
				Return If(TempoHasValue, GetColumnValue(Of System.Nullable(Of Double))(Columns.Tempo).Value, CType(Nothing,Double))
		End Get
				Set(ByVal value As Double)
				SetColumnValue(Columns.Tempo, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Id_Falta column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property Id_FaltaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Falta).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Follows the same two-step rule as the other nullable Integer columns: clear on
				' False, fill with 0 only if empty on True.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Falta).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Id_Falta, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Id_Falta, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Id_Falta")> _
		Public Property Id_Falta As Integer 
			Get
				' Returns 0 for a NULL Id_Falta, so 0 cannot be read as a real reference without
				' checking Id_FaltaHasValue first.
				Return If(Id_FaltaHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Id_Falta).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.Id_Falta, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Data_Falta column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property Data_FaltaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.Data_Falta).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Date columns use 1 January 1900 as their fill value instead of DateTime's own
				' default. The getter of Data_Falta returns that same date for NULL.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.Data_Falta).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Data_Falta, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Data_Falta, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("Data_Falta")> _
		Public Property Data_Falta As DateTime 
			Get
				' With the column NULL this returns 1 January 1900. A stored date is returned as
				' is. A stored 1 January 1900 and a NULL therefore read alike, and only
				' Data_FaltaHasValue separates them.
				Return If(Data_FaltaHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.Data_Falta).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data_Falta, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the AnoCivil column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property AnoCivilHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Int16))(Columns.AnoCivil).HasValue
			End Get
			Set(ByVal value As Boolean)
				' AnoCivil follows the Integer pattern with an Int16: True over NULL stores 0, and
				' False stores NULL.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Int16))(Columns.AnoCivil).HasValue
				If (Not value) Then
					SetColumnValue(Columns.AnoCivil, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Int16 
			Get
				' CType(Nothing, Int16) is 0, so a NULL year reads as 0.
				Return If(AnoCivilHasValue, GetColumnValue(Of System.Nullable(Of Int16))(Columns.AnoCivil).Value, CType(Nothing,Int16))
		End Get
				Set(ByVal value As Int16)
				SetColumnValue(Columns.AnoCivil, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Justificada column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property JustificadaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Justificada).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Boolean columns fill in False, not True, when HasValue is switched on over NULL.
				' Switching it on therefore never changes what Justificada reads.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Justificada).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Justificada, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Justificada, False)
				End If
			End Set
		End Property
		<XmlAttribute("Justificada")> _
		Public Property Justificada As Boolean 
			Get
				' A NULL Justificada reads as False, the same as a stored False, so code that must
				' tell "not recorded" from "not justified" has to check JustificadaHasValue.
				Return If(JustificadaHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Justificada).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.Justificada, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the JustificacaoWeb column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property JustificacaoWebHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoWeb).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoWeb).HasValue
				If (Not value) Then
					SetColumnValue(Columns.JustificacaoWeb, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.JustificacaoWeb, False)
				End If
			End Set
		End Property
		<XmlAttribute("JustificacaoWeb")> _
		Public Property JustificacaoWeb As Boolean 
			Get
				' Same Boolean rule as Justificada: NULL and False both come back as False.
				Return If(JustificacaoWebHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoWeb).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.JustificacaoWeb, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the FaltaSegDia column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property FaltaSegDiaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FaltaSegDia).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FaltaSegDia).HasValue
				If (Not value) Then
					SetColumnValue(Columns.FaltaSegDia, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.FaltaSegDia, False)
				End If
			End Set
		End Property
		<XmlAttribute("FaltaSegDia")> _
		Public Property FaltaSegDia As Boolean 
			Get
				' FaltaSegDia reads False for NULL. Writing any Boolean through this property
				' makes the column non-NULL.
				Return If(FaltaSegDiaHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FaltaSegDia).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.FaltaSegDia, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the TempoNocturno column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property TempoNocturnoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoNocturno).HasValue
			End Get
			Set(ByVal value As Boolean)
				' TempoNocturno is an Integer column, so turning HasValue on over NULL stores 0,
				' unlike Tempo, which is a Double.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoNocturno).HasValue
				If (Not value) Then
					SetColumnValue(Columns.TempoNocturno, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.TempoNocturno, 0)
				End If
			End Set
		End Property
		<XmlAttribute("TempoNocturno")> _
		Public Property TempoNocturno As Integer 
			Get
				' Returns 0 for NULL. The value is an Integer, so any fractional amount has to be
				' handled before it is assigned.
				Return If(TempoNocturnoHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoNocturno).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.TempoNocturno, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Deferido column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property DeferidoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Deferido).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Deferido).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Deferido, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Deferido, False)
				End If
			End Set
		End Property
		<XmlAttribute("Deferido")> _
		Public Property Deferido As Boolean 
			Get
				' Deferido reads False both when the flag is stored False and when it was never
				' set.
				Return If(DeferidoHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Deferido).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.Deferido, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the DataDeferido column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property DataDeferidoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataDeferido).HasValue
			End Get
			Set(ByVal value As Boolean)
				' DataDeferido fills with 1 January 1900 when HasValue is switched on over NULL,
				' matching the fallback its getter returns.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataDeferido).HasValue
				If (Not value) Then
					SetColumnValue(Columns.DataDeferido, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.DataDeferido, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("DataDeferido")> _
		Public Property DataDeferido As DateTime 
			Get
				' With no date stored this returns 1 January 1900, so compare against that date or
				' use DataDeferidoHasValue before treating the result as a real decision date.
				Return If(DataDeferidoHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataDeferido).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataDeferido, value)
				End Set
		End Property
		 
		''' <summary>
		''' String is a reference type, so this column has no HasValue pair. Its value is read and
		''' written as a String only, with no conversion or fallback.
		''' </summary>
		<XmlAttribute("InformServicos")> _
		Public Property InformServicos As String 
			Get
				Return GetColumnValue(Of String)(Columns.InformServicos)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.InformServicos, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the DataInformServicos column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property DataInformServicosHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataInformServicos).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataInformServicos).HasValue
				If (Not value) Then
					SetColumnValue(Columns.DataInformServicos, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.DataInformServicos, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("DataInformServicos")> _
		Public Property DataInformServicos As DateTime 
			Get
				' NULL reads back as 1 January 1900, like every DateTime column in this class.
				Return If(DataInformServicosHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DataInformServicos).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataInformServicos, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Executivo column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property ExecutivoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Executivo).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Executivo).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Executivo, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Executivo, False)
				End If
			End Set
		End Property
		<XmlAttribute("Executivo")> _
		Public Property Executivo As Boolean 
			Get
				' Executivo, MeioDia and the other Boolean columns all map NULL to False on read.
				Return If(ExecutivoHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Executivo).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.Executivo, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the MeioDia column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property MeioDiaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MeioDia).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MeioDia).HasValue
				If (Not value) Then
					SetColumnValue(Columns.MeioDia, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.MeioDia, False)
				End If
			End Set
		End Property
		<XmlAttribute("MeioDia")> _
		Public Property MeioDia As Boolean 
			Get
				Return If(MeioDiaHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MeioDia).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.MeioDia, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Horas column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property HorasHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Horas shares Tempo's Double type and the same fill value of 0 when HasValue is
				' switched on over NULL.
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Horas, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Horas, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Horas")> _
		Public Property Horas As Double 
			Get
				' A NULL Horas returns 0, so totals computed from this property count missing
				' hours as zero.
				Return If(HorasHasValue, GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas).Value, CType(Nothing,Double))
		End Get
				Set(ByVal value As Double)
				SetColumnValue(Columns.Horas, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the IdVencimento column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property IdVencimentoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdVencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdVencimento).HasValue
				If (Not value) Then
					SetColumnValue(Columns.IdVencimento, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.IdVencimento, 0)
				End If
			End Set
		End Property
		<XmlAttribute("IdVencimento")> _
		Public Property IdVencimento As Integer 
			Get
				' Returns 0 for NULL. Check IdVencimentoHasValue before using the result as a row
				' reference.
				Return If(IdVencimentoHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.IdVencimento).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.IdVencimento, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the CreatedOn column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn).HasValue
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
			Get
				' Returns 1 January 1900 when CreatedOn is NULL, the same fallback used by
				' ModifiedOn and DeletedOn.
				Return If(CreatedOnHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
				End Set
		End Property
		 
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				' The audit user names are plain Strings, limited to 100 characters by the schema.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the ModifiedOn column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn).HasValue
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
			Get
				Return If(ModifiedOnHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
				End Set
		End Property
		 
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the DeletedOn column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DeletedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DeletedOn).HasValue
				If (Not value) Then
					SetColumnValue(Columns.DeletedOn, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime 
			Get
				' A NULL DeletedOn reads as 1 January 1900, not as an empty value, so code
				' filtering rows by this date has to use DeletedOnHasValue to find rows where it
				' is unset.
				Return If(DeletedOnHasValue, GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.DeletedOn).Value, New DateTime(1900, 1, 1))
		End Get
				Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
				End Set
		End Property
		 
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the RectificarRegistoFalta column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property RectificarRegistoFaltaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RectificarRegistoFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RectificarRegistoFalta).HasValue
				If (Not value) Then
					SetColumnValue(Columns.RectificarRegistoFalta, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.RectificarRegistoFalta, False)
				End If
			End Set
		End Property
		<XmlAttribute("RectificarRegistoFalta")> _
		Public Property RectificarRegistoFalta As Boolean 
			Get
				' RectificarRegistoFalta reads False both when NULL and when a False is stored.
				Return If(RectificarRegistoFaltaHasValue, GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RectificarRegistoFalta).Value, CType(Nothing,Boolean))
		End Get
				Set(ByVal value As Boolean)
				SetColumnValue(Columns.RectificarRegistoFalta, value)
				End Set
		End Property
		 
		<XmlAttribute("MotivoFalta")> _
		Public Property MotivoFalta As String 
			Get
				Return GetColumnValue(Of String)(Columns.MotivoFalta)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.MotivoFalta, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the Fk_ComunicacaoFalta column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property Fk_ComunicacaoFaltaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ComunicacaoFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ComunicacaoFalta).HasValue
				If (Not value) Then
					SetColumnValue(Columns.Fk_ComunicacaoFalta, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.Fk_ComunicacaoFalta, 0)
				End If
			End Set
		End Property
		<XmlAttribute("Fk_ComunicacaoFalta")> _
		Public Property Fk_ComunicacaoFalta As Integer 
			Get
				' Returns 0 for NULL, the same as the other nullable Integer columns.
				Return If(Fk_ComunicacaoFaltaHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ComunicacaoFalta).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ComunicacaoFalta, value)
				End Set
		End Property
		'''<Summary>
		''' Returns true/false if the GrupoRegistoFalta column contains a NULL value
		'''</Summary>
		<XmlIgnore> _
		Public Property GrupoRegistoFaltaHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.GrupoRegistoFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.GrupoRegistoFalta).HasValue
				If (Not value) Then
					SetColumnValue(Columns.GrupoRegistoFalta, Nothing)
					Exit Property
				End If
				If (value And Not hasValue) Then
					SetColumnValue(Columns.GrupoRegistoFalta, 0)
				End If
			End Set
		End Property
		<XmlAttribute("GrupoRegistoFalta")> _
		Public Property GrupoRegistoFalta As Integer 
			Get
				' GrupoRegistoFalta maps NULL to 0, so rows with no group and rows in group 0 read
				' the same here.
				Return If(GrupoRegistoFaltaHasValue, GetColumnValue(Of System.Nullable(Of Integer))(Columns.GrupoRegistoFalta).Value, CType(Nothing,Integer))
		End Get
				Set(ByVal value As Integer)
				SetColumnValue(Columns.GrupoRegistoFalta, value)
				End Set
		End Property
		 
		<XmlAttribute("ObservacoesDaFalta")> _
		Public Property ObservacoesDaFalta As String 
			Get
				' The last mapped column. Like the other text columns it is limited to 255
				' characters by the schema and has no HasValue pair.
				Return GetColumnValue(Of String)(Columns.ObservacoesDaFalta)
		End Get
				Set(ByVal value As String)
				SetColumnValue(Columns.ObservacoesDaFalta, value)
				End Set
		End Property
		#End Region

		#Region "Inserted / Updated via tracking"		
		''' <summary>
		''' Inserts one row from a full argument list. A new instance gets every column except ID
		''' set through its typed property, and then Save writes it. Since each value-typed argument
		''' goes through its setter, every nullable value column is stored non-NULL: passing 0 for
		''' varId_Funcionario stores 0, and a DateTime argument stores that date. Only the String
		''' arguments can carry Nothing.
		''' </summary>
		Public Shared Sub Insert(ByVal varId_Funcionario As Integer, ByVal varTempo As Double, ByVal varId_Falta As Integer, ByVal varData_Falta As DateTime, ByVal varAnoCivil As Int16, ByVal varJustificada As Boolean, ByVal varJustificacaoWeb As Boolean, ByVal varFaltaSegDia As Boolean, ByVal varTempoNocturno As Integer, ByVal varDeferido As Boolean, ByVal varDataDeferido As DateTime, ByVal varInformServicos As String, ByVal varDataInformServicos As DateTime, ByVal varExecutivo As Boolean, ByVal varMeioDia As Boolean, ByVal varHoras As Double, ByVal varIdVencimento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varRectificarRegistoFalta As Boolean, ByVal varMotivoFalta As String, ByVal varFk_ComunicacaoFalta As Integer, ByVal varGrupoRegistoFalta As Integer, ByVal varObservacoesDaFalta As String)
			' The parameterless constructor runs SetDefaults and MarkNew, so Save treats this
			' instance as a new row.
			Dim item As New FaltasFuncionario()
			' The assignments run in schema order, but each one is independent, so their order
			' carries no meaning.
			item.Id_Funcionario = varId_Funcionario
			item.Tempo = varTempo
			item.Id_Falta = varId_Falta
			item.Data_Falta = varData_Falta
			item.AnoCivil = varAnoCivil
			item.Justificada = varJustificada
			item.JustificacaoWeb = varJustificacaoWeb
			item.FaltaSegDia = varFaltaSegDia
			item.TempoNocturno = varTempoNocturno
			item.Deferido = varDeferido
			item.DataDeferido = varDataDeferido
			item.InformServicos = varInformServicos
			item.DataInformServicos = varDataInformServicos
			item.Executivo = varExecutivo
			item.MeioDia = varMeioDia
			item.Horas = varHoras
			item.IdVencimento = varIdVencimento
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.RectificarRegistoFalta = varRectificarRegistoFalta
			item.MotivoFalta = varMotivoFalta
			item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
			item.GrupoRegistoFalta = varGrupoRegistoFalta
			item.ObservacoesDaFalta = varObservacoesDaFalta
		
			' The name passed to Save comes from the web request's user when code runs inside a
			' request. Otherwise it comes from the current thread's principal, for example the
			' identity a background job runs under.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes a whole row. A fresh instance is filled with every argument, ID included, and
		''' IsNew is then cleared so that Save takes the update path. Nothing is loaded first, so
		''' each column's new value comes from the arguments rather than from the stored row, and
		''' callers should pass the current values for columns they mean to keep.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer, ByVal varId_Funcionario As Integer, ByVal varTempo As Double, ByVal varId_Falta As Integer, ByVal varData_Falta As DateTime, ByVal varAnoCivil As Int16, ByVal varJustificada As Boolean, ByVal varJustificacaoWeb As Boolean, ByVal varFaltaSegDia As Boolean, ByVal varTempoNocturno As Integer, ByVal varDeferido As Boolean, ByVal varDataDeferido As DateTime, ByVal varInformServicos As String, ByVal varDataInformServicos As DateTime, ByVal varExecutivo As Boolean, ByVal varMeioDia As Boolean, ByVal varHoras As Double, ByVal varIdVencimento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varRectificarRegistoFalta As Boolean, ByVal varMotivoFalta As String, ByVal varFk_ComunicacaoFalta As Integer, ByVal varGrupoRegistoFalta As Integer, ByVal varObservacoesDaFalta As String)
			Dim item As New FaltasFuncionario()
				
			' varId selects which row the update targets. It should be the ID of an existing row.
			item.Id = varId
			item.Id_Funcionario = varId_Funcionario
			item.Tempo = varTempo
			item.Id_Falta = varId_Falta
			item.Data_Falta = varData_Falta
			item.AnoCivil = varAnoCivil
			item.Justificada = varJustificada
			item.JustificacaoWeb = varJustificacaoWeb
			item.FaltaSegDia = varFaltaSegDia
			item.TempoNocturno = varTempoNocturno
			item.Deferido = varDeferido
			item.DataDeferido = varDataDeferido
			item.InformServicos = varInformServicos
			item.DataInformServicos = varDataInformServicos
			item.Executivo = varExecutivo
			item.MeioDia = varMeioDia
			item.Horas = varHoras
			item.IdVencimento = varIdVencimento
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.RectificarRegistoFalta = varRectificarRegistoFalta
			item.MotivoFalta = varMotivoFalta
			item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
			item.GrupoRegistoFalta = varGrupoRegistoFalta
			item.ObservacoesDaFalta = varObservacoesDaFalta
		
			' IsNew is cleared after all values are set and before Save. Left True, as the
			' constructor leaves it, Save would insert a new row instead of updating this one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns a schema column by position, and that position equals the order of
		''' the Add calls in GetTableSchema, starting with ID at 0. Adding, removing or reordering
		''' columns there shifts these indexes, so every accessor must be renumbered to match.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				' Going through Schema ensures the column list exists before it is indexed, even
				' when no instance has been created yet.
				Return Schema.Columns(0)
			End Get		
		End Property
		
		Public Shared ReadOnly Property Id_FuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get		
		End Property
		
		Public Shared ReadOnly Property TempoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get		
		End Property
		
		Public Shared ReadOnly Property Id_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get		
		End Property
		
		Public Shared ReadOnly Property Data_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get		
		End Property
		
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get		
		End Property
		
		Public Shared ReadOnly Property JustificadaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get		
		End Property
		
		Public Shared ReadOnly Property JustificacaoWebColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get		
		End Property
		
		Public Shared ReadOnly Property FaltaSegDiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get		
		End Property
		
		Public Shared ReadOnly Property TempoNocturnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get		
		End Property
		
		Public Shared ReadOnly Property DeferidoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get		
		End Property
		
		Public Shared ReadOnly Property DataDeferidoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get		
		End Property
		
		Public Shared ReadOnly Property InformServicosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get		
		End Property
		
		Public Shared ReadOnly Property DataInformServicosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get		
		End Property
		
		Public Shared ReadOnly Property ExecutivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get		
		End Property
		
		Public Shared ReadOnly Property MeioDiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get		
		End Property
		
		Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get		
		End Property
		
		Public Shared ReadOnly Property IdVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get		
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 18 is CreatedOn because it is the nineteenth Add call in GetTableSchema.
				Return Schema.Columns(18)
			End Get		
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get		
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get		
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get		
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get		
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get		
		End Property
		
		Public Shared ReadOnly Property RectificarRegistoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get		
		End Property
		
		Public Shared ReadOnly Property MotivoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get		
		End Property
		
		Public Shared ReadOnly Property Fk_ComunicacaoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get		
		End Property
		
		Public Shared ReadOnly Property GrupoRegistoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get		
		End Property
		
		''' <summary>
		''' ObservacoesDaFalta is the 29th and last column added, hence index 28.
		''' </summary>
		Public Shared ReadOnly Property ObservacoesDaFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get		
		End Property
		
		#End Region	
	
		#Region "Columns Struct"
		 		
		''' <summary>
		''' Holds the database column names as shared strings. Every property passes these names to
		''' GetColumnValue and SetColumnValue, and they can be used in queries and LoadByParam
		''' without an instance.
		''' </summary>
		Public Structure Columns
		Public x As Integer
			''' <summary>
			''' Each value must equal the ColumnName set in GetTableSchema. For example, Id holds
			''' "ID", not "Id", because the properties pass these strings straight to GetColumnValue
			''' and SetColumnValue.
			''' </summary>
			Public Shared Id As String = "ID"
 Public Shared Id_Funcionario As String = "ID_Funcionario"
 Public Shared Tempo As String = "Tempo"
 Public Shared Id_Falta As String = "ID_Falta"
 Public Shared Data_Falta As String = "Data_Falta"
 Public Shared AnoCivil As String = "AnoCivil"
 Public Shared Justificada As String = "Justificada"
 Public Shared JustificacaoWeb As String = "JustificacaoWeb"
 Public Shared FaltaSegDia As String = "FaltaSegDia"
 Public Shared TempoNocturno As String = "TempoNocturno"
 Public Shared Deferido As String = "Deferido"
 Public Shared DataDeferido As String = "DataDeferido"
 Public Shared InformServicos As String = "InformServicos"
 Public Shared DataInformServicos As String = "DataInformServicos"
 Public Shared Executivo As String = "Executivo"
 Public Shared MeioDia As String = "MeioDia"
 Public Shared Horas As String = "Horas"
 Public Shared IdVencimento As String = "IdVencimento"
 Public Shared CreatedOn As String = "CreatedOn"
 Public Shared CreatedBy As String = "CreatedBy"
 Public Shared ModifiedOn As String = "ModifiedOn"
 Public Shared ModifiedBy As String = "ModifiedBy"
 Public Shared DeletedOn As String = "DeletedOn"
 Public Shared DeletedBy As String = "DeletedBy"
 Public Shared RectificarRegistoFalta As String = "RectificarRegistoFalta"
 Public Shared MotivoFalta As String = "MotivoFalta"
 ''' <summary>
 ''' The member name is Fk_ComunicacaoFalta, but the string is "FK_ComunicacaoFalta", the exact
 ''' column name used in the schema.
 ''' </summary>
 Public Shared Fk_ComunicacaoFalta As String = "FK_ComunicacaoFalta"
 Public Shared GrupoRegistoFalta As String = "GrupoRegistoFalta"
 Public Shared ObservacoesDaFalta As String = "ObservacoesDaFalta"
		End Structure
		#End Region
		
	End Class
	#Enable Warning BC42105 ' Function doesn't return a value on all code paths
End Namespace
