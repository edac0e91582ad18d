' Maps rows of the VencimentosAlteracoes table onto SubSonic ActiveRecord objects, each row
' holding two parallel groups of Double amounts and AnsiString notes (the Anterior and the Actual
' columns), plus key, Ano, Mes, audit columns and a Boolean flag. GetTableSchema builds the shared
' table schema once. Every constructor reaches it through SetSQLProps, and the Schema property
' reaches it lazily, and it is then registered with the data provider. Typed properties read and
' write values by the name strings in the Columns structure, while the Column accessors fetch
' schema columns by position, so both must stay in step with GetTableSchema. Insert and Update
' build a fresh instance from explicit arguments and save it under the current identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

'''<summary>
''' This is an ActiveRecord class which wraps the VencimentosAlteracoes table.
'''</summary>
<Serializable()> _
Public Class VencimentosAlteraco
    Inherits ActiveRecord(Of VencimentosAlteraco)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record. The schema must exist before SetDefaults runs, because the
    ''' defaults are applied per schema column, so SetSQLProps always comes first. MarkNew comes
    ''' last so that a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        ' Marking the object new after the defaults are set means Save will issue an INSERT;
        ' without this step the record would not be treated as a new row.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Alternative to the parameterless constructor. InitSetDefaults is skipped here, so with False
    ''' no default values are applied at all and every column starts unset, which the HasValue
    ''' properties report as False.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' ForceDefaults is the library call that fills columns with database-side defaults; it
            ' runs only when the caller asks for it, and it still runs after the schema is built.
            ForceDefaults()
        End If
        ' As in the parameterless constructor, the record ends marked new whichever branch ran, so
        ' saving it inserts.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Thin wrapper so the constructors share one call site for applying ActiveRecord defaults; it
    ''' relies on the schema already being initialised by SetSQLProps.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first and then overwritten by the
    ''' loaded values. MarkNew is not called, so this path is not marked new and a later Save acts
    ''' on the loaded row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column and value through LoadByParam. The column name should be one of
    ''' the strings in the Columns structure so that it matches a column in the schema built below.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard makes repeated calls cheap after the first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily exposes the shared table schema. Callers such as CreateQuery and the typed Column
	''' accessors may run before any instance exists, so the getter builds the schema on demand when
	''' BaseSchema is still Nothing.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is the shared slot that GetTableSchema fills. Checking it here lets
            ' static access work without constructing an object first.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the full column list for VencimentosAlteracoes in a fixed order, twenty-two columns
    ''' in all, against the named data provider. It then stores the list in BaseSchema and registers
    ''' it with the provider under the table name. The order of the Add calls defines the indices
    ''' used by the typed Column properties further down. Reordering, inserting or removing a column
    ''' here shifts every later index there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards against rebuilding and re-registering the schema on every constructor call; the
        ' body runs only until the schema is marked initialised.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAlteracoes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Starts with an empty column collection, so the columns appear exactly in the order
            ' they are added below.
            schema.Columns = new TableSchema.TableColumnCollection()
            ' All column definitions belong to the dbo schema of the provider's database.
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_VencimentoAlteracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Column index 0. The ColumnName string must equal Columns.Pk_VencimentoAlteracao,
            ' because the property accessors look values up by that name.
            colvarPk_VencimentoAlteracao.ColumnName = "PK_VencimentoAlteracao"
            colvarPk_VencimentoAlteracao.DataType = DbType.Int32
            colvarPk_VencimentoAlteracao.MaxLength = 0
            ' The key is auto-incremented by the database, which is why Insert never sets
            ' Pk_VencimentoAlteracao and Update must be given it explicitly.
            colvarPk_VencimentoAlteracao.AutoIncrement = true
            colvarPk_VencimentoAlteracao.IsNullable = false
            ' The only primary key and the only non-nullable column. Pk_VencimentoAlteracao
            ' therefore reads it as a plain Integer, with no HasValue companion.
            colvarPk_VencimentoAlteracao.IsPrimaryKey = true
            colvarPk_VencimentoAlteracao.IsForeignKey = false
            colvarPk_VencimentoAlteracao.IsReadOnly = false
            schema.Columns.Add(colvarPk_VencimentoAlteracao)
            
            ' Column index 1, a nullable Int32. In the property layer a NULL here reads as 0, so 0
            ' cannot be told apart from NULL without Fk_VencimentoHasValue.
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = false
            colvarFk_Vencimento.IsNullable = true
            colvarFk_Vencimento.IsPrimaryKey = false
            ' Although named like a foreign key, the column is declared with IsForeignKey false,
            ' as are FK_Pessoal and every other column, so the schema carries no relation metadata
            ' for it.
            colvarFk_Vencimento.IsForeignKey = false
            colvarFk_Vencimento.IsReadOnly = false
            schema.Columns.Add(colvarFk_Vencimento)
            
            ' Column index 2, a nullable Int32 handled in the same way as FK_Vencimento.
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = false
            colvarFk_Pessoal.IsNullable = true
            colvarFk_Pessoal.IsPrimaryKey = false
            colvarFk_Pessoal.IsForeignKey = false
            colvarFk_Pessoal.IsReadOnly = false
            schema.Columns.Add(colvarFk_Pessoal)
            
            ' Columns index 3 (Ano) and index 4 (Mes) are nullable Int32 values. No range is
            ' enforced here; any Integer, including 0 or negative values, is accepted.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = false
            colvarAno.IsNullable = true
            colvarAno.IsPrimaryKey = false
            colvarAno.IsForeignKey = false
            colvarAno.IsReadOnly = false
            schema.Columns.Add(colvarAno)
            
            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = false
            colvarMes.IsNullable = true
            colvarMes.IsPrimaryKey = false
            colvarMes.IsForeignKey = false
            colvarMes.IsReadOnly = false
            schema.Columns.Add(colvarMes)
            
            ' Column index 5. It begins the run of Anterior columns, indices 5 to 9, all nullable
            ' Doubles, followed by the ObservacoesAnterior text at index 10.
            Dim colvarVencimentoBaseAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoBaseAnterior.ColumnName = "VencimentoBaseAnterior"
            colvarVencimentoBaseAnterior.DataType = DbType.Double
            colvarVencimentoBaseAnterior.MaxLength = 0
            colvarVencimentoBaseAnterior.AutoIncrement = false
            colvarVencimentoBaseAnterior.IsNullable = true
            colvarVencimentoBaseAnterior.IsPrimaryKey = false
            colvarVencimentoBaseAnterior.IsForeignKey = false
            colvarVencimentoBaseAnterior.IsReadOnly = false
            schema.Columns.Add(colvarVencimentoBaseAnterior)
            
            Dim colvarVencimentoHorarioAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoHorarioAnterior.ColumnName = "VencimentoHorarioAnterior"
            colvarVencimentoHorarioAnterior.DataType = DbType.Double
            colvarVencimentoHorarioAnterior.MaxLength = 0
            colvarVencimentoHorarioAnterior.AutoIncrement = false
            colvarVencimentoHorarioAnterior.IsNullable = true
            colvarVencimentoHorarioAnterior.IsPrimaryKey = false
            colvarVencimentoHorarioAnterior.IsForeignKey = false
            colvarVencimentoHorarioAnterior.IsReadOnly = false
            schema.Columns.Add(colvarVencimentoHorarioAnterior)
            
            Dim colvarTotalAbonosAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalAbonosAnterior.ColumnName = "TotalAbonosAnterior"
            colvarTotalAbonosAnterior.DataType = DbType.Double
            colvarTotalAbonosAnterior.MaxLength = 0
            colvarTotalAbonosAnterior.AutoIncrement = false
            colvarTotalAbonosAnterior.IsNullable = true
            colvarTotalAbonosAnterior.IsPrimaryKey = false
            colvarTotalAbonosAnterior.IsForeignKey = false
            colvarTotalAbonosAnterior.IsReadOnly = false
            schema.Columns.Add(colvarTotalAbonosAnterior)
            
            Dim colvarTotalDescontosAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalDescontosAnterior.ColumnName = "TotalDescontosAnterior"
            colvarTotalDescontosAnterior.DataType = DbType.Double
            colvarTotalDescontosAnterior.MaxLength = 0
            colvarTotalDescontosAnterior.AutoIncrement = false
            colvarTotalDescontosAnterior.IsNullable = true
            colvarTotalDescontosAnterior.IsPrimaryKey = false
            colvarTotalDescontosAnterior.IsForeignKey = false
            colvarTotalDescontosAnterior.IsReadOnly = false
            schema.Columns.Add(colvarTotalDescontosAnterior)
            
            Dim colvarTotalReceberAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalReceberAnterior.ColumnName = "TotalReceberAnterior"
            colvarTotalReceberAnterior.DataType = DbType.Double
            colvarTotalReceberAnterior.MaxLength = 0
            colvarTotalReceberAnterior.AutoIncrement = false
            colvarTotalReceberAnterior.IsNullable = true
            colvarTotalReceberAnterior.IsPrimaryKey = false
            colvarTotalReceberAnterior.IsForeignKey = false
            colvarTotalReceberAnterior.IsReadOnly = false
            schema.Columns.Add(colvarTotalReceberAnterior)
            
            Dim colvarObservacoesAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarObservacoesAnterior.ColumnName = "ObservacoesAnterior"
            colvarObservacoesAnterior.DataType = DbType.AnsiString
            ' Integer.MaxValue as MaxLength marks this AnsiString column as unbounded, unlike the
            ' 255-character audit name columns further down.
            colvarObservacoesAnterior.MaxLength = Integer.MaxValue
            colvarObservacoesAnterior.AutoIncrement = false
            colvarObservacoesAnterior.IsNullable = true
            colvarObservacoesAnterior.IsPrimaryKey = false
            colvarObservacoesAnterior.IsForeignKey = false
            colvarObservacoesAnterior.IsReadOnly = false
            schema.Columns.Add(colvarObservacoesAnterior)
            
            ' Column index 11. It begins the Actual group, which mirrors the Anterior group in the
            ' same order: indices 11 to 15 are Doubles and index 16 is ObservacoesActual.
            Dim colvarVencimentoBaseActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoBaseActual.ColumnName = "VencimentoBaseActual"
            colvarVencimentoBaseActual.DataType = DbType.Double
            colvarVencimentoBaseActual.MaxLength = 0
            colvarVencimentoBaseActual.AutoIncrement = false
            colvarVencimentoBaseActual.IsNullable = true
            colvarVencimentoBaseActual.IsPrimaryKey = false
            colvarVencimentoBaseActual.IsForeignKey = false
            colvarVencimentoBaseActual.IsReadOnly = false
            schema.Columns.Add(colvarVencimentoBaseActual)
            
            Dim colvarVencimentoHorarioActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimentoHorarioActual.ColumnName = "VencimentoHorarioActual"
            colvarVencimentoHorarioActual.DataType = DbType.Double
            colvarVencimentoHorarioActual.MaxLength = 0
            colvarVencimentoHorarioActual.AutoIncrement = false
            colvarVencimentoHorarioActual.IsNullable = true
            colvarVencimentoHorarioActual.IsPrimaryKey = false
            colvarVencimentoHorarioActual.IsForeignKey = false
            colvarVencimentoHorarioActual.IsReadOnly = false
            schema.Columns.Add(colvarVencimentoHorarioActual)
            
            Dim colvarTotalAbonosActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalAbonosActual.ColumnName = "TotalAbonosActual"
            colvarTotalAbonosActual.DataType = DbType.Double
            colvarTotalAbonosActual.MaxLength = 0
            colvarTotalAbonosActual.AutoIncrement = false
            colvarTotalAbonosActual.IsNullable = true
            colvarTotalAbonosActual.IsPrimaryKey = false
            colvarTotalAbonosActual.IsForeignKey = false
            colvarTotalAbonosActual.IsReadOnly = false
            schema.Columns.Add(colvarTotalAbonosActual)
            
            Dim colvarTotalDescontosActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalDescontosActual.ColumnName = "TotalDescontosActual"
            colvarTotalDescontosActual.DataType = DbType.Double
            colvarTotalDescontosActual.MaxLength = 0
            colvarTotalDescontosActual.AutoIncrement = false
            colvarTotalDescontosActual.IsNullable = true
            colvarTotalDescontosActual.IsPrimaryKey = false
            colvarTotalDescontosActual.IsForeignKey = false
            colvarTotalDescontosActual.IsReadOnly = false
            schema.Columns.Add(colvarTotalDescontosActual)
            
            Dim colvarTotalReceberActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotalReceberActual.ColumnName = "TotalReceberActual"
            colvarTotalReceberActual.DataType = DbType.Double
            colvarTotalReceberActual.MaxLength = 0
            colvarTotalReceberActual.AutoIncrement = false
            colvarTotalReceberActual.IsNullable = true
            colvarTotalReceberActual.IsPrimaryKey = false
            colvarTotalReceberActual.IsForeignKey = false
            colvarTotalReceberActual.IsReadOnly = false
            schema.Columns.Add(colvarTotalReceberActual)
            
            Dim colvarObservacoesActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarObservacoesActual.ColumnName = "ObservacoesActual"
            colvarObservacoesActual.DataType = DbType.AnsiString
            ' The same unbounded AnsiString length as ObservacoesAnterior, so both note columns
            ' accept text of any size.
            colvarObservacoesActual.MaxLength = Integer.MaxValue
            colvarObservacoesActual.AutoIncrement = false
            colvarObservacoesActual.IsNullable = true
            colvarObservacoesActual.IsPrimaryKey = false
            colvarObservacoesActual.IsForeignKey = false
            colvarObservacoesActual.IsReadOnly = false
            schema.Columns.Add(colvarObservacoesActual)
            
            ' Columns index 17 to 20 are the audit pair of DateTime and AnsiString(255) values for
            ' creation and modification, all nullable.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Names longer than 255 characters exceed the declared length of CreatedBy and of
            ' ModifiedBy.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)
            
            ' Column index 21, the last one and a nullable Boolean. Its position must stay last to
            ' match GravouSemRecalcularDescColumn.
            Dim colvarGravouSemRecalcularDesc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarGravouSemRecalcularDesc.ColumnName = "GravouSemRecalcularDesc"
            colvarGravouSemRecalcularDesc.DataType = DbType.Boolean
            colvarGravouSemRecalcularDesc.MaxLength = 0
            colvarGravouSemRecalcularDesc.AutoIncrement = false
            colvarGravouSemRecalcularDesc.IsNullable = true
            colvarGravouSemRecalcularDesc.IsPrimaryKey = false
            colvarGravouSemRecalcularDesc.IsForeignKey = false
            colvarGravouSemRecalcularDesc.IsReadOnly = false
            schema.Columns.Add(colvarGravouSemRecalcularDesc)
            
            ' BaseSchema is assigned before registration, so Schema returns this object on all
            ' later calls.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosAlteracoes",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Convenience factory for a SubSonic Query over this table. It goes through Schema, so calling
    ''' it first still builds the schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
	
#End Region

	
#Region "Props"
	  
    ''' <summary>
    ''' Primary key accessor. It reads as a non-nullable Integer because the schema forbids NULL.
    ''' Insert never assigns it, and Update assigns it so that Save targets the matching row.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoAlteracao")> _
    Public Property Pk_VencimentoAlteracao As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAlteracao)
        End Get
        Set
            SetColumnValue(Columns.Pk_VencimentoAlteracao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the column coalesced to 0 when it is NULL. Example: a row with FK_Vencimento NULL
    ''' gives Fk_Vencimento = 0 and Fk_VencimentoHasValue = False, while a stored 0 gives 0 and
    ''' True. Assigning through this property always stores a non-null Integer.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento As Integer
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento), 0)
        End Get
        Set
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Reports and controls whether FK_Vencimento is NULL. The getter is True only when a value is
    ''' stored. Setting True on a NULL column writes 0 and leaves an existing value untouched.
    ''' Setting False stores NULL. It is XmlIgnore, so XML carries only the coalesced number, and a
    ''' NULL column serialises as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue As Boolean
        Get
            ' GetColumnValue is read as a Nullable(Of Integer) here, unlike the main getter, so
            ' NULL is observed directly instead of being turned into 0.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' The same pattern as Fk_Vencimento: NULL reads as 0, and any assignment stores the given
    ''' Integer, 0 included.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal As Integer
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal), 0)
        End Get
        Set
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Tracks whether FK_Pessoal is NULL. Example: with the column NULL, setting True stores 0;
    ''' setting False again stores NULL. Because the flag is excluded from XML, nullness is not
    ''' preserved across serialisation.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' Ano coalesced to 0 when NULL. A caller filtering on year should check AnoHasValue, because 0
    ''' is also a storable value.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano As Integer
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano), 0)
        End Get
        Set
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    
    ''' <summary>
    ''' True only for a non-NULL Ano. Setting True leaves an existing year unchanged and writes 0
    ''' only when the column is NULL; False clears it to NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.Ano, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.Ano, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' Mes coalesced to 0 when NULL. No range check exists, so values outside any calendar month
    ''' range are stored as given.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes As Integer
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes), 0)
        End Get
        Set
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The same tri-step logic as AnoHasValue: read nullness, fill 0 on True only if NULL, store
    ''' NULL on False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.Mes, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.Mes, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' First of the Anterior Doubles. NULL reads as 0.0, so a genuine zero amount and a missing
    ''' amount look alike unless VencimentoBaseAnteriorHasValue is consulted.
    ''' </summary>
    <XmlAttribute("VencimentoBaseAnterior")> _
    Public Property VencimentoBaseAnterior As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAnterior), 0)
        End Get
        Set
            SetColumnValue(Columns.VencimentoBaseAnterior, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for VencimentoBaseAnterior. Example: stored 1250.5 with the flag set True
    ''' stays 1250.5; a NULL column set True becomes 0.0; setting False stores NULL regardless.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoBaseAnteriorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAnterior) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAnterior)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.VencimentoBaseAnterior, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.VencimentoBaseAnterior, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0. The setter stores the Double as given, with no rounding or sign check.
    ''' </summary>
    <XmlAttribute("VencimentoHorarioAnterior")> _
    Public Property VencimentoHorarioAnterior As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioAnterior), 0)
        End Get
        Set
            SetColumnValue(Columns.VencimentoHorarioAnterior, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for VencimentoHorarioAnterior, following the same fill-with-zero or
    ''' clear-to-NULL rule as the other HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoHorarioAnteriorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioAnterior) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioAnterior)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.VencimentoHorarioAnterior, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.VencimentoHorarioAnterior, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0. No relation to the other Anterior totals is computed or checked by this
    ''' class; each total is stored independently.
    ''' </summary>
    <XmlAttribute("TotalAbonosAnterior")> _
    Public Property TotalAbonosAnterior As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosAnterior), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalAbonosAnterior, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalAbonosAnterior. True fills 0 only if NULL, and False stores NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalAbonosAnteriorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosAnterior) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosAnterior)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalAbonosAnterior, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalAbonosAnterior, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0 and assignments are stored unchanged, independent of the other totals.
    ''' </summary>
    <XmlAttribute("TotalDescontosAnterior")> _
    Public Property TotalDescontosAnterior As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosAnterior), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalDescontosAnterior, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalDescontosAnterior, with the same semantics as the other Double flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalDescontosAnteriorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosAnterior) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosAnterior)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalDescontosAnterior, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalDescontosAnterior, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0. The class never derives this value from the other Anterior totals;
    ''' whatever the caller assigns is saved.
    ''' </summary>
    <XmlAttribute("TotalReceberAnterior")> _
    Public Property TotalReceberAnterior As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberAnterior), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceberAnterior, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalReceberAnterior. Clearing it stores NULL, after which the main getter
    ''' reports 0.0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceberAnteriorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberAnterior) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberAnterior)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalReceberAnterior, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalReceberAnterior, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' A reference-typed string, so NULL passes straight through as Nothing with no coalescing and
    ''' no HasValue companion. The column length is unbounded.
    ''' </summary>
    <XmlAttribute("ObservacoesAnterior")> _
    Public Property ObservacoesAnterior As String
        Get
            Return GetColumnValue(Of String)(Columns.ObservacoesAnterior)
        End Get
        Set
            SetColumnValue(Columns.ObservacoesAnterior, value)
        End Set
    End Property
    	
    ''' <summary>
    ''' First of the Actual Doubles, mirroring VencimentoBaseAnterior: NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("VencimentoBaseActual")> _
    Public Property VencimentoBaseActual As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseActual), 0)
        End Get
        Set
            SetColumnValue(Columns.VencimentoBaseActual, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for VencimentoBaseActual. True fills 0.0 only when NULL, and False stores
    ''' NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoBaseActualHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseActual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseActual)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.VencimentoBaseActual, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.VencimentoBaseActual, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0; the Double is stored as given.
    ''' </summary>
    <XmlAttribute("VencimentoHorarioActual")> _
    Public Property VencimentoHorarioActual As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioActual), 0)
        End Get
        Set
            SetColumnValue(Columns.VencimentoHorarioActual, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for VencimentoHorarioActual, following the shared HasValue rule.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoHorarioActualHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioActual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoHorarioActual)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.VencimentoHorarioActual, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.VencimentoHorarioActual, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0. It is stored independently of the other Actual totals.
    ''' </summary>
    <XmlAttribute("TotalAbonosActual")> _
    Public Property TotalAbonosActual As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosActual), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalAbonosActual, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalAbonosActual, following the shared HasValue rule.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalAbonosActualHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosActual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosActual)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalAbonosActual, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalAbonosActual, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0. It is stored independently of the other Actual totals.
    ''' </summary>
    <XmlAttribute("TotalDescontosActual")> _
    Public Property TotalDescontosActual As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosActual), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalDescontosActual, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalDescontosActual, following the shared HasValue rule.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalDescontosActualHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosActual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalDescontosActual)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalDescontosActual, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalDescontosActual, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' NULL reads as 0.0; no value is computed here from the other Actual totals.
    ''' </summary>
    <XmlAttribute("TotalReceberActual")> _
    Public Property TotalReceberActual As Double
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberActual), 0)
        End Get
        Set
            SetColumnValue(Columns.TotalReceberActual, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for TotalReceberActual. Setting False stores NULL, and the main getter then
    ''' returns 0.0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalReceberActualHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberActual) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalReceberActual)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.TotalReceberActual, 0)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.TotalReceberActual, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' A string passed through unchanged, with Nothing meaning NULL. It is the counterpart of
    ''' ObservacoesAnterior.
    ''' </summary>
    <XmlAttribute("ObservacoesActual")> _
    Public Property ObservacoesActual As String
        Get
            Return GetColumnValue(Of String)(Columns.ObservacoesActual)
        End Get
        Set
            SetColumnValue(Columns.ObservacoesActual, value)
        End Set
    End Property
    	
    ''' <summary>
    ''' DateTime cannot be Nothing, so a NULL column reads as the fixed DateTime constructed in this
    ''' getter rather than DateTime.MinValue. Code comparing dates should check CreatedOnHasValue
    ''' before trusting the result.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for CreatedOn. Setting True on a NULL column writes the same fixed DateTime
    ''' that the getter returns for NULL, so the reported value does not change; only the flag does.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.CreatedOn, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' A plain string passed through, limited to 255 characters by the schema.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    	
    ''' <summary>
    ''' The same NULL handling as CreatedOn: NULL reads as the fixed DateTime built in the getter.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for ModifiedOn. True writes the fixed DateTime only if NULL, and False stores
    ''' NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.ModifiedOn, Nothing)
            End If
        End Set
    End Property
    	
    ''' <summary>
    ''' A plain string passed through, limited to 255 characters by the schema.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    	
    ''' <summary>
    ''' The Boolean is coalesced to False when NULL, so an unset flag and a stored False read the
    ''' same unless GravouSemRecalcularDescHasValue is checked.
    ''' </summary>
    <XmlAttribute("GravouSemRecalcularDesc")> _
    Public Property GravouSemRecalcularDesc As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.GravouSemRecalcularDesc), False)
        End Get
        Set
            SetColumnValue(Columns.GravouSemRecalcularDesc, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullness flag for GravouSemRecalcularDesc. Setting True on a NULL column writes False, not
    ''' True: it marks the column as present without changing what the main getter reports.
    ''' </summary>
    <XmlIgnore()> _
    Public Property GravouSemRecalcularDescHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.GravouSemRecalcularDesc) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            'check if the property is being set to true
            If Value Then
                'get the columnvalue
                Dim valueHasValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.GravouSemRecalcularDesc)
                'check if the value is null
                If Not valueHasValue IsNot Nothing Then
                    'set the value to forced default or MinValue
                    SetColumnValue(Columns.GravouSemRecalcularDesc, False)
                End If
            Else
                'the property was set to false, set the value to null
                SetColumnValue(Columns.GravouSemRecalcularDesc, Nothing)
            End If
        End Set
    End Property
    	
#End Region
    
    
    ' insert and update methods
	Public Shared Sub Insert(varFk_Vencimento As Integer, varFk_Pessoal As Integer, varAno As Integer, varMes As Integer, varVencimentoBaseAnterior As Double, varVencimentoHorarioAnterior As Double, varTotalAbonosAnterior As Double, varTotalDescontosAnterior As Double, varTotalReceberAnterior As Double, varObservacoesAnterior As String, varVencimentoBaseActual As Double, varVencimentoHorarioActual As Double, varTotalAbonosActual As Double, varTotalDescontosActual As Double, varTotalReceberActual As Double, varObservacoesActual As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varGravouSemRecalcularDesc As Boolean)
		' Builds a new record from every non-key column and saves it as an insert. The
		' parameterless constructor applies defaults and MarkNew, and the assignments then
		' overwrite every column. Because each argument is a non-nullable type or a string, this
		' path never leaves a numeric, date or Boolean column NULL.
		Dim newInstance As New VencimentosAlteraco()
		
        ' The primary key is not assigned, because the schema marks it auto-increment and the
        ' database supplies it on insert.
        newInstance.Fk_Vencimento = varFk_Vencimento
        
        newInstance.Fk_Pessoal = varFk_Pessoal
        
        newInstance.Ano = varAno
        
        newInstance.Mes = varMes
        
        newInstance.VencimentoBaseAnterior = varVencimentoBaseAnterior
        
        newInstance.VencimentoHorarioAnterior = varVencimentoHorarioAnterior
        
        newInstance.TotalAbonosAnterior = varTotalAbonosAnterior
        
        newInstance.TotalDescontosAnterior = varTotalDescontosAnterior
        
        newInstance.TotalReceberAnterior = varTotalReceberAnterior
        
        ' String arguments are stored as given; passing Nothing here or for the other string
        ' parameters stores NULL.
        newInstance.ObservacoesAnterior = varObservacoesAnterior
        
        newInstance.VencimentoBaseActual = varVencimentoBaseActual
        
        newInstance.VencimentoHorarioActual = varVencimentoHorarioActual
        
        newInstance.TotalAbonosActual = varTotalAbonosActual
        
        newInstance.TotalDescontosActual = varTotalDescontosActual
        
        newInstance.TotalReceberActual = varTotalReceberActual
        
        newInstance.ObservacoesActual = varObservacoesActual
        
        ' The audit values come from the caller, so whatever dates and names are passed are
        ' written as they are.
        newInstance.CreatedOn = varCreatedOn
        
        newInstance.CreatedBy = varCreatedBy
        
        newInstance.ModifiedOn = varModifiedOn
        
        newInstance.ModifiedBy = varModifiedBy
        
        newInstance.GravouSemRecalcularDesc = varGravouSemRecalcularDesc
        
	
        ' The identity name for Save comes from the web request user when there is an HTTP
        ' context, and otherwise from the current thread principal. This lets the same method run
        ' both inside and outside a web request.
        If Not System.Web.HttpContext.Current Is Nothing Then
            newInstance.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            newInstance.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	    
    End Sub
    
    ''' <summary>
    ''' Overwrites the row whose key equals varPk_VencimentoAlteracao with the given values. Nothing
    ''' is loaded first, so every column, the Created audit pair included, is replaced by the
    ''' arguments, and no column can be left at its stored value.
    ''' </summary>
    Public Shared Sub Update(varPk_VencimentoAlteracao As Integer, varFk_Vencimento As Integer, varFk_Pessoal As Integer, varAno As Integer, varMes As Integer, varVencimentoBaseAnterior As Double, varVencimentoHorarioAnterior As Double, varTotalAbonosAnterior As Double, varTotalDescontosAnterior As Double, varTotalReceberAnterior As Double, varObservacoesAnterior As String, varVencimentoBaseActual As Double, varVencimentoHorarioActual As Double, varTotalAbonosActual As Double, varTotalDescontosActual As Double, varTotalReceberActual As Double, varObservacoesActual As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varGravouSemRecalcularDesc As Boolean)
		' The parameterless constructor marks the object new and applies defaults. Both are
		' superseded below by the explicit assignments and by IsNew = false.
		Dim newInstance As New VencimentosAlteraco()
		
            ' Unlike Insert, the key is set explicitly, because it selects which row Save updates.
            newInstance.Pk_VencimentoAlteracao = varPk_VencimentoAlteracao
		
            newInstance.Fk_Vencimento = varFk_Vencimento
		
            newInstance.Fk_Pessoal = varFk_Pessoal
		
            newInstance.Ano = varAno
		
            newInstance.Mes = varMes
		
            newInstance.VencimentoBaseAnterior = varVencimentoBaseAnterior
		
            newInstance.VencimentoHorarioAnterior = varVencimentoHorarioAnterior
		
            newInstance.TotalAbonosAnterior = varTotalAbonosAnterior
		
            newInstance.TotalDescontosAnterior = varTotalDescontosAnterior
		
            newInstance.TotalReceberAnterior = varTotalReceberAnterior
		
            newInstance.ObservacoesAnterior = varObservacoesAnterior
		
            newInstance.VencimentoBaseActual = varVencimentoBaseActual
		
            newInstance.VencimentoHorarioActual = varVencimentoHorarioActual
		
            newInstance.TotalAbonosActual = varTotalAbonosActual
		
            newInstance.TotalDescontosActual = varTotalDescontosActual
		
            newInstance.TotalReceberActual = varTotalReceberActual
		
            newInstance.ObservacoesActual = varObservacoesActual
		
            ' CreatedOn and CreatedBy are rewritten too. A caller that wants to keep the original
            ' creation audit must pass the stored values back in.
            newInstance.CreatedOn = varCreatedOn
		
            newInstance.CreatedBy = varCreatedBy
		
            newInstance.ModifiedOn = varModifiedOn
		
            newInstance.ModifiedBy = varModifiedBy
		
            newInstance.GravouSemRecalcularDesc = varGravouSemRecalcularDesc
		
        ' Clearing IsNew turns the Save below into an update by primary key instead of an insert.
        ' Without it the constructor's MarkNew would cause a second row to be inserted.
        newInstance.IsNew = false
        ' The user name is chosen as in Insert: the web request identity when there is an HTTP
        ' context, otherwise the thread principal.
        If Not System.Web.HttpContext.Current Is Nothing Then
            newInstance.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            newInstance.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	    
    End Sub
	
#Region "Typed Columns"
    
    ''' <summary>
    ''' The typed Column accessors return schema columns by position, not by name, so each index
    ''' must match the order of the Add calls in GetTableSchema. Example: Pk_VencimentoAlteracao was
    ''' added first, so it is index 0.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoAlteracaoColumn() As TableSchema.TableColumn
        Get
            ' Going through Schema triggers lazy schema construction, so these accessors work
            ' before any instance has been created.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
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
    
    Public Shared ReadOnly Property VencimentoBaseAnteriorColumn() As TableSchema.TableColumn
        Get
            ' Index 5 because VencimentoBaseAnterior was the sixth column added, after the key,
            ' the two FK columns, Ano and Mes.
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentoHorarioAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalAbonosAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalDescontosAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalReceberAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObservacoesAnteriorColumn() As TableSchema.TableColumn
        Get
            ' Index 10 closes the Anterior group with its note column. Index 11 then starts the
            ' Actual group in the same internal order.
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentoBaseActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentoHorarioActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalAbonosActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalDescontosActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalReceberActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property ObservacoesActualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indices 17 to 20 cover the audit columns in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy.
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
    
    Public Shared ReadOnly Property GravouSemRecalcularDescColumn() As TableSchema.TableColumn
        Get
            ' Index 21 is the last column added. A column appended to the schema later would take
            ' index 22 and leave this one unchanged.
            Return Schema.Columns(21)
        End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings that the typed properties pass to GetColumnValue and
    ''' SetColumnValue and that suit LoadByParam. Each string must equal the ColumnName set in
    ''' GetTableSchema; the member names differ in case for the key columns, but the strings keep
    ''' the database spelling.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The string value keeps the uppercase PK prefix used in the schema, even though the
        ''' member is spelled Pk_VencimentoAlteracao.
        ''' </summary>
        Public Shared Pk_VencimentoAlteracao As String = "PK_VencimentoAlteracao"
        ''' <summary>
        ''' Like the key, the FK strings keep the uppercase prefix from the schema definitions
        ''' rather than the member spelling.
        ''' </summary>
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared VencimentoBaseAnterior As String = "VencimentoBaseAnterior"
        Public Shared VencimentoHorarioAnterior As String = "VencimentoHorarioAnterior"
        Public Shared TotalAbonosAnterior As String = "TotalAbonosAnterior"
        Public Shared TotalDescontosAnterior As String = "TotalDescontosAnterior"
        Public Shared TotalReceberAnterior As String = "TotalReceberAnterior"
        Public Shared ObservacoesAnterior As String = "ObservacoesAnterior"
        Public Shared VencimentoBaseActual As String = "VencimentoBaseActual"
        Public Shared VencimentoHorarioActual As String = "VencimentoHorarioActual"
        Public Shared TotalAbonosActual As String = "TotalAbonosActual"
        Public Shared TotalDescontosActual As String = "TotalDescontosActual"
        Public Shared TotalReceberActual As String = "TotalReceberActual"
        Public Shared ObservacoesActual As String = "ObservacoesActual"
        ''' <summary>
        ''' The audit names here match the CreatedOn, CreatedBy, ModifiedOn and ModifiedBy columns
        ''' defined last before the Boolean flag.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' The final name, matching column index 21 in the schema.
        ''' </summary>
        Public Shared GravouSemRecalcularDesc As String = "GravouSemRecalcularDesc"
    End Structure
#End Region    
    
End Class

End Namespace
