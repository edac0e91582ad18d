' Maps one row of the ME_ManualEscolarAnoLetivo table onto a SubSonic ActiveRecord object with
' typed properties. On first use, a shared schema describing sixteen columns is built and
' registered with the named data provider. Every constructor, the Schema property and CreateQuery
' go through that build, so the schema exists before any load, save or query. Instance properties
' read and write column values through the base class's GetColumnValue and SetColumnValue, turning
' nulls into fixed defaults and exposing a HasValue companion for each nullable non-string column.
' Shared Insert and Update build a record from flat arguments and save it under the current user's
' name, and the typed-column properties and the Columns structure give positional and named access
' to the same schema.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO 
''' <summary>
''' This is an ActiveRecord class which wraps the ME_ManualEscolarAnoLetivo table.
''' </summary>
<Serializable()> _
Public Class ManualEscolarAnoLetivo
    Inherits ActiveRecord(Of ManualEscolarAnoLetivo)

#Region " Constructors "

    ''' <summary>
    ''' Default constructor for a fresh record. The schema is ensured first, then defaults are
    ''' applied through InitSetDefaults, and MarkNew flags the object so that a later Save inserts a
    ''' row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative constructor for a new record that skips InitSetDefaults. When
    ''' useDatabaseDefaults is True, ForceDefaults runs instead; when it is False, no defaults step
    ''' runs at all. In both cases MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults as Boolean)
        SetSQLProps()
        if useDatabaseDefaults then
            ForceDefaults()
        End if
        MarkNew()
    End Sub

    ''' <summary>
    ''' The single place where the default-value step runs for the constructors that use it; the
    ''' Boolean overload goes around it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied before LoadByKey, so loaded
    ''' values overwrite them and not the reverse. This constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row matched on one column. columnName should be one of the strings in the Columns
    ''' structure, such as Columns.AnoLectivo, because those are the names the schema registers.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Entry point that every constructor calls first. It only delegates to GetTableSchema, whose
    ''' guard keeps the shared schema from being built more than once.
    ''' </summary>
    Protected Shared Sub SetSQLProps() 
        GetTableSchema
    End Sub

    ''' <summary>
    ''' Shared schema built on demand. If BaseSchema is still Nothing, the build runs here, so
    ''' CreateQuery and the typed-column properties work even before any instance has been
    ''' constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If (BaseSchema Is Nothing) then 
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description held in shared state. Each column is created against the
    ''' schema, configured, and added in a fixed order; the result is then stored in BaseSchema and
    ''' registered with the provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()    
        ' Guard against rebuilding. Without it, every constructor call would create a new column
        ' collection and register the table again.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As TableSchema. Table = New TableSchema.Table("ME_ManualEscolarAnoLetivo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' Starts with an empty collection. The order of the Add calls below fixes each
            ' column's index, which the typed-column properties depend on: Columns(0) is the key
            ' and Columns(15) is Fk_AnoEscolar.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'all table columns declaration
            Dim colvarPk_ManualEscolarAnoLetivo As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_ManualEscolarAnoLetivo.ColumnName = "PK_ManualEscolarAnoLetivo"
            colvarPk_ManualEscolarAnoLetivo.DataType = DbType.Int32
            colvarPk_ManualEscolarAnoLetivo.MaxLength = 0
            colvarPk_ManualEscolarAnoLetivo.AutoIncrement = True
            colvarPk_ManualEscolarAnoLetivo.IsNullable = false
            colvarPk_ManualEscolarAnoLetivo.IsPrimaryKey = true
            colvarPk_ManualEscolarAnoLetivo.IsForeignKey = false
            colvarPk_ManualEscolarAnoLetivo.IsReadOnly = false
            
            schema.Columns.Add(colvarPk_ManualEscolarAnoLetivo)

            ' Every column after the key is declared nullable. The matching properties map a null
            ' to a default value, and the HasValue companions tell a real zero apart from a
            ' missing value.
            Dim colvarAnoLectivo As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = true
            colvarAnoLectivo.IsPrimaryKey = false
            colvarAnoLectivo.IsForeignKey = false
            colvarAnoLectivo.IsReadOnly = false
            
            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_ManualEscolar As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_ManualEscolar.ColumnName = "FK_ManualEscolar"
            colvarFk_ManualEscolar.DataType = DbType.Int32
            colvarFk_ManualEscolar.MaxLength = 0
            colvarFk_ManualEscolar.AutoIncrement = False
            colvarFk_ManualEscolar.IsNullable = true
            colvarFk_ManualEscolar.IsPrimaryKey = false
            colvarFk_ManualEscolar.IsForeignKey = false
            colvarFk_ManualEscolar.IsReadOnly = false
            
            schema.Columns.Add(colvarFk_ManualEscolar)

            Dim colvarFk_EscolaAgrupamento As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_EscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
            colvarFk_EscolaAgrupamento.DataType = DbType.Int32
            colvarFk_EscolaAgrupamento.MaxLength = 0
            colvarFk_EscolaAgrupamento.AutoIncrement = False
            colvarFk_EscolaAgrupamento.IsNullable = true
            colvarFk_EscolaAgrupamento.IsPrimaryKey = false
            colvarFk_EscolaAgrupamento.IsForeignKey = false
            colvarFk_EscolaAgrupamento.IsReadOnly = false
            
            schema.Columns.Add(colvarFk_EscolaAgrupamento)

            Dim colvarUnidadesIniciais As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarUnidadesIniciais.ColumnName = "UnidadesIniciais"
            colvarUnidadesIniciais.DataType = DbType.Int32
            colvarUnidadesIniciais.MaxLength = 0
            colvarUnidadesIniciais.AutoIncrement = False
            colvarUnidadesIniciais.IsNullable = true
            colvarUnidadesIniciais.IsPrimaryKey = false
            colvarUnidadesIniciais.IsForeignKey = false
            colvarUnidadesIniciais.IsReadOnly = false
            
            schema.Columns.Add(colvarUnidadesIniciais)

            ' The three flag columns that follow are nullable booleans, so each one can be True,
            ' False or null.
            Dim colvarAtivo As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarAtivo.ColumnName = "Ativo"
            colvarAtivo.DataType = DbType.Boolean
            colvarAtivo.MaxLength = 0
            colvarAtivo.AutoIncrement = False
            colvarAtivo.IsNullable = true
            colvarAtivo.IsPrimaryKey = false
            colvarAtivo.IsForeignKey = false
            colvarAtivo.IsReadOnly = false
            
            schema.Columns.Add(colvarAtivo)

            Dim colvarProfissional As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarProfissional.ColumnName = "Profissional"
            colvarProfissional.DataType = DbType.Boolean
            colvarProfissional.MaxLength = 0
            colvarProfissional.AutoIncrement = False
            colvarProfissional.IsNullable = true
            colvarProfissional.IsPrimaryKey = false
            colvarProfissional.IsForeignKey = false
            colvarProfissional.IsReadOnly = false
            
            schema.Columns.Add(colvarProfissional)

            Dim colvarRecorrente As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarRecorrente.ColumnName = "Recorrente"
            colvarRecorrente.DataType = DbType.Boolean
            colvarRecorrente.MaxLength = 0
            colvarRecorrente.AutoIncrement = False
            colvarRecorrente.IsNullable = true
            colvarRecorrente.IsPrimaryKey = false
            colvarRecorrente.IsForeignKey = false
            colvarRecorrente.IsReadOnly = false
            
            schema.Columns.Add(colvarRecorrente)

            ' CreatedOn, ModifiedOn and DeletedOn share one shape: a nullable DateTime with
            ' MaxLength 0, since a length does not apply to dates.
            Dim colvarCreatedOn As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Text columns are AnsiString limited to 250 characters. MaxLength is 0 on the
            ' numeric, boolean and date columns, where no length applies.
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = true
            colvarDeletedOn.IsPrimaryKey = false
            colvarDeletedOn.IsForeignKey = false
            colvarDeletedOn.IsReadOnly = false
            
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = true
            colvarDeletedBy.IsPrimaryKey = false
            colvarDeletedBy.IsForeignKey = false
            colvarDeletedBy.IsReadOnly = false
            
            schema.Columns.Add(colvarDeletedBy)

            ' Preco is declared as a Double, so its property returns a Double and converts null to
            ' 0.0.
            Dim colvarPreco As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarPreco.ColumnName = "Preco"
            colvarPreco.DataType = DbType.Double
            colvarPreco.MaxLength = 0
            colvarPreco.AutoIncrement = False
            colvarPreco.IsNullable = true
            colvarPreco.IsPrimaryKey = false
            colvarPreco.IsForeignKey = false
            colvarPreco.IsReadOnly = false
            
            schema.Columns.Add(colvarPreco)

            ' Added last, which gives it index 15. Its stored name uses the mixed case
            ' Fk_AnoEscolar, unlike FK_ManualEscolar and FK_EscolaAgrupamento, and the Columns
            ' structure repeats each exact spelling.
            Dim colvarFk_AnoEscolar As TableSchema. TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_AnoEscolar.ColumnName = "Fk_AnoEscolar"
            colvarFk_AnoEscolar.DataType = DbType.Int32
            colvarFk_AnoEscolar.MaxLength = 0
            colvarFk_AnoEscolar.AutoIncrement = False
            colvarFk_AnoEscolar.IsNullable = true
            colvarFk_AnoEscolar.IsPrimaryKey = false
            colvarFk_AnoEscolar.IsForeignKey = false
            colvarFk_AnoEscolar.IsReadOnly = false
            
            schema.Columns.Add(colvarFk_AnoEscolar)

            ' Stored before provider registration, so from here on the Schema property returns
            ' this finished table instead of triggering another build.
            BaseSchema = schema
            ' add this schema to the provider
            '  so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("ME_ManualEscolarAnoLetivo",schema)
        End If
    End Sub

#End Region
    
#Region " Query Accessor "

    ''' <summary>
    ''' Starts a SubSonic Query against this table. Reading Schema first means the table is
    ''' described and registered even if no record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region    

#Region " Props "

    ''' <summary>
    ''' The key is read as a plain Integer because its column is declared not nullable. Update sets
    ''' this value to choose which row is written.
    ''' </summary>
    <XmlAttribute("Pk_ManualEscolarAnoLetivo")> _
    Public Property Pk_ManualEscolarAnoLetivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ManualEscolarAnoLetivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ManualEscolarAnoLetivo, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the nullable column and returns 0 when it is null, so a stored 0 and a missing value
    ''' look the same here. AnoLectivoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter reports whether the column holds a value. In the setter, False writes Nothing and
    ''' clears the column, while True writes 0 only if the column is currently null. Example: stored
    ''' null, set True, then AnoLectivo reads 0 and HasValue reads True. Stored 7, set True, the
    ''' value stays 7. Set False, and AnoLectivo reads 0 while HasValue reads False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-zero mapping as AnoLectivo. Because 0 is returned for null, check
    ''' Fk_ManualEscolarHasValue before treating 0 as a real value.
    ''' </summary>
    <XmlAttribute("Fk_ManualEscolar")> _
    Public Property Fk_ManualEscolar() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolar)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ManualEscolar, value)
        End Set
    End Property

    ''' <summary>
    ''' Same flag pattern: False clears the column, and True fills it with 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ManualEscolarHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolar).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolar)
            If Not value Then
                SetColumnValue(Columns.Fk_ManualEscolar, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_ManualEscolar, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, and the setter stores whatever Integer it is given.
    ''' </summary>
    <XmlAttribute("Fk_EscolaAgrupamento")> _
    Public Property Fk_EscolaAgrupamento() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
        End Set
    End Property

    ''' <summary>
    ''' Same flag pattern as the other integer columns. Once it has been set True, the getter above
    ''' can no longer tell the placeholder 0 from a real 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            If Not value Then
                SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer pattern again: null reads as 0, and the setter writes the value as given, including
    ''' negative numbers, since nothing in this property limits the range.
    ''' </summary>
    <XmlAttribute("UnidadesIniciais")> _
    Public Property UnidadesIniciais() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.UnidadesIniciais, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property UnidadesIniciaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais)
            If Not value Then
                SetColumnValue(Columns.UnidadesIniciais, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.UnidadesIniciais, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean columns map null to False, so False from this getter can mean either a stored False
    ''' or no value. AtivoHasValue separates the two cases.
    ''' </summary>
    <XmlAttribute("Ativo")> _
    Public Property Ativo() As Boolean
        Get
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Ativo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null Ativo stores False, not True. The flag only marks the column as
    ''' present; the actual value must then be set through Ativo.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AtivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
            If Not value Then
                SetColumnValue(Columns.Ativo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Ativo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-state handling as Ativo: null reads as False, and ProfissionalHasValue reveals
    ''' whether a value is stored.
    ''' </summary>
    <XmlAttribute("Profissional")> _
    Public Property Profissional() As Boolean
        Get
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Profissional)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Profissional, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProfissionalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Profissional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Profissional)
            If Not value Then
                SetColumnValue(Columns.Profissional, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Profissional, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-state handling as Ativo and Profissional.
    ''' </summary>
    <XmlAttribute("Recorrente")> _
    Public Property Recorrente() As Boolean
        Get
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recorrente)
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Recorrente, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecorrenteHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Recorrente).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recorrente)
            If Not value Then
                SetColumnValue(Columns.Recorrente, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Recorrente, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates map null to a fixed sentinel DateTime built in the getter. A caller can compare
    ''' against that value, or more reliably use CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim returnValue As DateTime
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                returnValue = New DateTime(1900, 1, 1)
            Else
                returnValue = result.Value
            End If
            Return returnValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null CreatedOn stores the same sentinel date that the getter
            ' returns, so the reading does not change but HasValue becomes True.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The getter passes through whatever is stored,
    ''' which can be Nothing for a null column, and the setter writes the value as given.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same sentinel-date mapping as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim returnValue As DateTime
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                returnValue = New DateTime(1900, 1, 1)
            Else
                returnValue = result.Value
            End If
            Return returnValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Fills a null ModifiedOn with the sentinel date, matching what the getter already
                ' reported for null.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same mapping again: a null DeletedOn and one holding the sentinel date read identically
    ''' here, and only DeletedOnHasValue can tell them apart.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim returnValue As DateTime
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not result.HasValue Then
                returnValue = New DateTime(1900, 1, 1)
            Else
                returnValue = result.Value
            End If
            Return returnValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passes the stored string through unchanged, including Nothing for a null column.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0. The value is a binary Double, so decimal amounts may not be held exactly;
    ''' for example, 0.1 + 0.2 is not exactly 0.3.
    ''' </summary>
    <XmlAttribute("Preco")> _
    Public Property Preco() As Double
        Get
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Preco)
            If Not result.HasValue Then
                Return 0.0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Preco, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Preco).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Preco)
            If Not value Then
                SetColumnValue(Columns.Preco, Nothing)
            ElseIf value And Not result.HasValue Then
                ' When marked present from null, Preco reads back as 0.0 through the getter above.
                SetColumnValue(Columns.Preco, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last integer column; as with the others, null reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_AnoEscolar")> _
    Public Property Fk_AnoEscolar() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoEscolarHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
            If Not value Then
                SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Marks Fk_AnoEscolar as present with 0 only if it was null; an existing value is
                ' kept.
                SetColumnValue(Columns.Fk_AnoEscolar, 0)
            End If
        End Set
    End Property

#End Region

#Region " ObjectDataSource support "

    ''' <summary>
    ''' Creates a new record for data-bound inserts. Every property is assigned from the arguments,
    ''' so every nullable column gets a non-null value. A DateTime argument left at its default is
    ''' stored as that value, not as null. The key is not set, so the auto-increment column supplies
    ''' it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAnoLectivo As Integer, ByVal varFk_ManualEscolar As Integer, ByVal varFk_EscolaAgrupamento As Integer, ByVal varUnidadesIniciais As Integer, ByVal varAtivo As Boolean, ByVal varProfissional As Boolean, ByVal varRecorrente As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varPreco As Double, ByVal varFk_AnoEscolar As Integer)
        Dim item As ManualEscolarAnoLetivo = New ManualEscolarAnoLetivo()
        item.AnoLectivo = varAnoLectivo
        item.Fk_ManualEscolar = varFk_ManualEscolar
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.UnidadesIniciais = varUnidadesIniciais
        item.Ativo = varAtivo
        item.Profissional = varProfissional
        item.Recorrente = varRecorrente
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Preco = varPreco
        item.Fk_AnoEscolar = varFk_AnoEscolar
        ' Save receives the acting user's name: the HttpContext user inside a web request,
        ' otherwise the identity of the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes an existing row without loading it first. A fresh object is filled from the
    ''' arguments, including the key, and then flagged as not new. Every column is taken from the
    ''' arguments, so a caller must pass all current values; any argument left at its default
    ''' replaces what the row held.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ManualEscolarAnoLetivo As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_ManualEscolar As Integer, ByVal varFk_EscolaAgrupamento As Integer, ByVal varUnidadesIniciais As Integer, ByVal varAtivo As Boolean, ByVal varProfissional As Boolean, ByVal varRecorrente As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varPreco As Double, ByVal varFk_AnoEscolar As Integer)
        Dim item As ManualEscolarAnoLetivo = New ManualEscolarAnoLetivo()
        ' The key decides which row the update targets; a value that matches no row leaves nothing
        ' to update.
        item.Pk_ManualEscolarAnoLetivo = varPk_ManualEscolarAnoLetivo
        item.AnoLectivo = varAnoLectivo
        item.Fk_ManualEscolar = varFk_ManualEscolar
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.UnidadesIniciais = varUnidadesIniciais
        item.Ativo = varAtivo
        item.Profissional = varProfissional
        item.Recorrente = varRecorrente
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Preco = varPreco
        item.Fk_AnoEscolar = varFk_AnoEscolar
        ' Needed because the default constructor called MarkNew. Without this flag, Save would
        ' insert a new row instead of updating the row whose key was set above.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    ''' <summary>
    ''' The typed-column accessors return schema columns by position, not by name, so each index
    ''' must match the Add order in GetTableSchema. Moving an Add call without changing these would
    ''' return the wrong column. Reading any of them also triggers the on-demand schema build
    ''' through Schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ManualEscolarAnoLetivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ManualEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property UnidadesIniciaisColumn() As TableSchema.TableColumn
        Get
            ' Index 4, because UnidadesIniciais is the fifth column added, after the key,
            ' AnoLectivo and the two FK columns.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property RecorrenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Index 14, because Preco was the fifteenth column added: the key plus thirteen others come
    ''' before it.
    ''' </summary>
    Public Shared ReadOnly Property PrecoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is the final position, so the collection holds sixteen columns in all.
            Return Schema.Columns(15)
        End Get
    End Property

#End Region
    
#Region " Columns Struct "

    ''' <summary>
    ''' Column names as stored in the table, for use with GetColumnValue, SetColumnValue,
    ''' LoadByParam and queries. Each string must match the ColumnName given in GetTableSchema,
    ''' including its case.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        ''' <summary>
        ''' The stored name begins with PK in capitals, while the property that uses it is spelled
        ''' Pk_ManualEscolarAnoLetivo.
        ''' </summary>
        Public Shared Pk_ManualEscolarAnoLetivo As String = "PK_ManualEscolarAnoLetivo"

        Public Shared AnoLectivo As String = "AnoLectivo"

        ''' <summary>
        ''' The property name and the stored name differ in case here: the property is
        ''' Fk_ManualEscolar, while the column is FK_ManualEscolar.
        ''' </summary>
        Public Shared Fk_ManualEscolar As String = "FK_ManualEscolar"

        Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"

        Public Shared UnidadesIniciais As String = "UnidadesIniciais"

        Public Shared Ativo As String = "Ativo"

        Public Shared Profissional As String = "Profissional"

        Public Shared Recorrente As String = "Recorrente"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared DeletedOn As String = "DeletedOn"

        Public Shared DeletedBy As String = "DeletedBy"

        Public Shared Preco As String = "Preco"

        ''' <summary>
        ''' Unlike the two fields above it, this stored name keeps the Fk spelling, matching the
        ''' ColumnName set for index 15.
        ''' </summary>
        Public Shared Fk_AnoEscolar As String = "Fk_AnoEscolar"

    End Structure

#End Region

End Class
End Namespace
