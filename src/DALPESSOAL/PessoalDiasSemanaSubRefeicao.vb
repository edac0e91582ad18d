' Maps one database table of per-person weekday flags, a numeric value, a Boolean and audit
' columns onto a SubSonic active-record class and a matching list class. The record's shared table
' definition is built once by GetTableSchema, stored in BaseSchema and registered with the named
' data provider. Every constructor, the Schema property and CreateQuery reach that definition
' through SetSQLProps. Typed properties read and write column values by the names held in the
' Columns structure, and the numbered column accessors depend on the order in which GetTableSchema
' adds columns. Insert and Update build a fresh record from separate arguments and save it under
' the current user's name, while the collection's Filter prunes loaded items in memory against the
' list's where conditions.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the PessoalDiasSemanaSubRefeicao class.
''' </summary>
<Serializable()> _
Public Class PessoalDiasSemanaSubRefeicaoCollection
    Inherits ActiveList(Of PessoalDiasSemanaSubRefeicao, PessoalDiasSemanaSubRefeicaoCollection)
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Prunes the list in place against each SubSonic.Where held in wheres and returns the same
    ''' instance rather than a new list. Only the Equals comparison can remove an item; for any
    ''' other comparison shouldDelete stays False and the item is kept. For example, with a where of
    ''' SegundaFeira Equals True, an item whose SegundaFeira reads False is removed, while an item
    ''' reading True passes that test and moves on to the next where.
    ''' </summary>
    Public Function Filter() As PessoalDiasSemanaSubRefeicaoCollection
        ' Walks from the last index down, so removing an item shifts only positions already
        ' visited. A forward loop would skip the element that slides into the freed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PessoalDiasSemanaSubRefeicao = Me(i)
            ' An item stays only if it passes every where entry; the first entry it fails removes
            ' it.
            For Each test As SubSonic.Where In wheres
                ' Reset for each where so that one test's result does not carry into the next.
                Dim shouldDelete As Boolean = False
                
                ' Resolves the column name to a public property of the record by reflection,
                ' ignoring case. For example, a where on PK_PessoalDiasSemanaSubRefeicao finds the
                ' Pk_PessoalDiasSemanaSubRefeicao property.
                Dim pi2 As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A property without a getter is never tested, so it never causes a removal.
                If pi2.CanRead Then
                    ' Reads through the typed property, so a null column arrives as that
                    ' property's substitute value (False, 0 or the fixed DateTime) and is compared
                    ' as such.
                    Dim val2 As Object = pi2.GetValue(item, Nothing)
                    Select Case test.Comparison
                    
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values including their type. An
                            ' Integer 1 tested against a Boolean property therefore counts as
                            ' unequal and removes the item.
                            If Not Object.Equals(val2, test.ParameterValue) Then
                                shouldDelete = True
                            End If
                    End Select
                End If
                If shouldDelete Then
                    ' Exit For leaves the where loop at once, because the item is already gone and
                    ' further tests would only look at a removed object.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class

''' <summary>
''' An ActiveRecord class which wraps the PessoalDiasSemanaSubRefeicao table.
''' </summary>
<Serializable()> _
Public Class PessoalDiasSemanaSubRefeicao
    Inherits ActiveRecord(Of PessoalDiasSemanaSubRefeicao)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Plain constructor for a new row. It builds the schema first, then applies the class defaults
    ''' through InitSetDefaults, then calls MarkNew so the record counts as unsaved.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' New-row variant that skips SetDefaults. With True it applies ForceDefaults instead; with
    ''' False no defaults step runs before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Single place through which the plain and loading constructors apply SetDefaults; the
    ''' useDatabaseDefaults constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set before LoadByKey, so any column the
    ''' load fills replaces them. MarkNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the row matching one column value, with columnName spelled as in Columns, for example
    ''' Columns.Fk_Pessoal with a person key. Defaults are set first, as in the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before defaults or loading
    ''' touch any column.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region

    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy entry point to the shared table definition: the first reader builds it and later
    ''' readers get the stored BaseSchema.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table definition only while IsSchemaInitialized is False, then publishes it to
    ''' BaseSchema and to the provider. Columns are added in a fixed order, positions 0 to 12, and
    ''' the ...Column accessors below index by those numbers. Inserting or reordering a column here
    ''' shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("PessoalDiasSemanaSubRefeicao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The column collection starts empty. Each block below creates a column tied to this
            ' schema, sets its type and flags, then adds it.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' Position 0 is the identity key. It is flagged AutoIncrement and non-nullable, so its
            ' value comes from the database on insert.
            Dim colvarPkPessoalDiasSemanaSubRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkPessoalDiasSemanaSubRefeicao.ColumnName = "PK_PessoalDiasSemanaSubRefeicao"
            colvarPkPessoalDiasSemanaSubRefeicao.DataType = DbType.Int32
            colvarPkPessoalDiasSemanaSubRefeicao.MaxLength = 0
            colvarPkPessoalDiasSemanaSubRefeicao.AutoIncrement = true
            colvarPkPessoalDiasSemanaSubRefeicao.IsNullable = false
            colvarPkPessoalDiasSemanaSubRefeicao.IsPrimaryKey = true
            colvarPkPessoalDiasSemanaSubRefeicao.IsForeignKey = false
            colvarPkPessoalDiasSemanaSubRefeicao.IsReadOnly = false
            
            schema.Columns.Add(colvarPkPessoalDiasSemanaSubRefeicao)
            
            ' Position 1 is a nullable integer with IsForeignKey left False, so the schema carries
            ' no relation metadata for it.
            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = false
            colvarFkPessoal.IsNullable = true
            colvarFkPessoal.IsPrimaryKey = false
            colvarFkPessoal.IsForeignKey = false
            colvarFkPessoal.IsReadOnly = false
            
            schema.Columns.Add(colvarFkPessoal)
            
            ' Positions 2 to 6 are five nullable Boolean columns, one for each weekday property,
            ' each built the same way.
            Dim colvarSegundaFeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSegundaFeira.ColumnName = "SegundaFeira"
            colvarSegundaFeira.DataType = DbType.Boolean
            colvarSegundaFeira.MaxLength = 0
            colvarSegundaFeira.AutoIncrement = false
            colvarSegundaFeira.IsNullable = true
            colvarSegundaFeira.IsPrimaryKey = false
            colvarSegundaFeira.IsForeignKey = false
            colvarSegundaFeira.IsReadOnly = false
            
            schema.Columns.Add(colvarSegundaFeira)
            
            Dim colvarTercaFeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTercaFeira.ColumnName = "TercaFeira"
            colvarTercaFeira.DataType = DbType.Boolean
            colvarTercaFeira.MaxLength = 0
            colvarTercaFeira.AutoIncrement = false
            colvarTercaFeira.IsNullable = true
            colvarTercaFeira.IsPrimaryKey = false
            colvarTercaFeira.IsForeignKey = false
            colvarTercaFeira.IsReadOnly = false
            
            schema.Columns.Add(colvarTercaFeira)
            
            Dim colvarQuartaFeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarQuartaFeira.ColumnName = "QuartaFeira"
            colvarQuartaFeira.DataType = DbType.Boolean
            colvarQuartaFeira.MaxLength = 0
            colvarQuartaFeira.AutoIncrement = false
            colvarQuartaFeira.IsNullable = true
            colvarQuartaFeira.IsPrimaryKey = false
            colvarQuartaFeira.IsForeignKey = false
            colvarQuartaFeira.IsReadOnly = false
            
            schema.Columns.Add(colvarQuartaFeira)
            
            Dim colvarQuintaFeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarQuintaFeira.ColumnName = "QuintaFeira"
            colvarQuintaFeira.DataType = DbType.Boolean
            colvarQuintaFeira.MaxLength = 0
            colvarQuintaFeira.AutoIncrement = false
            colvarQuintaFeira.IsNullable = true
            colvarQuintaFeira.IsPrimaryKey = false
            colvarQuintaFeira.IsForeignKey = false
            colvarQuintaFeira.IsReadOnly = false
            
            schema.Columns.Add(colvarQuintaFeira)
            
            Dim colvarSextaFeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSextaFeira.ColumnName = "SextaFeira"
            colvarSextaFeira.DataType = DbType.Boolean
            colvarSextaFeira.MaxLength = 0
            colvarSextaFeira.AutoIncrement = false
            colvarSextaFeira.IsNullable = true
            colvarSextaFeira.IsPrimaryKey = false
            colvarSextaFeira.IsForeignKey = false
            colvarSextaFeira.IsReadOnly = false
            
            schema.Columns.Add(colvarSextaFeira)
            
            ' Positions 7 to 10 are the audit columns. The two ...By columns are AnsiString with
            ' MaxLength 50, while the ...On columns are nullable DateTime.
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
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' Position 11 is a nullable Double and position 12, added next, is a nullable Boolean.
            Dim colvarValor_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor_MultiMoeda.ColumnName = "Valor_MultiMoeda"
            colvarValor_MultiMoeda.DataType = DbType.Double
            colvarValor_MultiMoeda.MaxLength = 0
            colvarValor_MultiMoeda.AutoIncrement = false
            colvarValor_MultiMoeda.IsNullable = true
            colvarValor_MultiMoeda.IsPrimaryKey = false
            colvarValor_MultiMoeda.IsForeignKey = false
            colvarValor_MultiMoeda.IsReadOnly = false
            
            schema.Columns.Add(colvarValor_MultiMoeda)
            
            Dim colvarRecebe_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRecebe_MultiMoeda.ColumnName = "Recebe_MultiMoeda"
            colvarRecebe_MultiMoeda.DataType = DbType.Boolean
            colvarRecebe_MultiMoeda.MaxLength = 0
            colvarRecebe_MultiMoeda.AutoIncrement = false
            colvarRecebe_MultiMoeda.IsNullable = true
            colvarRecebe_MultiMoeda.IsPrimaryKey = false
            colvarRecebe_MultiMoeda.IsForeignKey = false
            colvarRecebe_MultiMoeda.IsReadOnly = false
            
            schema.Columns.Add(colvarRecebe_MultiMoeda)
            
            ' Stored before registration so that the Schema property returns this instance from
            ' now on and GetTableSchema is not repeated.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalDiasSemanaSubRefeicao",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Starts a SubSonic Query over this table. Reading Schema here builds the definition if it has
    ''' not been built yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

    
#Region "Props"
    
    ''' <summary>
    ''' The key column is exposed as a plain Integer with no HasValue pair, because the schema marks
    ''' it non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_PessoalDiasSemanaSubRefeicao")> _
    Public Property Pk_PessoalDiasSemanaSubRefeicao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalDiasSemanaSubRefeicao)
        End Get
        Set
            SetColumnValue(Columns.Pk_PessoalDiasSemanaSubRefeicao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable column read as an Integer, so a null comes back as 0. Use Fk_PessoalHasValue to
    ''' tell a null apart from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Integer))
        End Get
        Set
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Excluded from XML. Setting False writes a database null. Setting True writes 0 only when the
    ''' column is currently null and leaves an existing value alone; with a stored 42, True keeps 42
    ''' and False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, CType(0, Integer))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null weekday flag reads as False; SegundaFeiraHasValue tells a null apart from a stored
    ''' False.
    ''' </summary>
    <XmlAttribute("SegundaFeira")> _
    Public Property SegundaFeira() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegundaFeira)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.SegundaFeira, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern as Fk_PessoalHasValue: False nulls the column, and True on a null column stores
    ''' False through CType(0, Boolean).
    ''' </summary>
    <XmlIgnore()> _
    Public Property SegundaFeiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegundaFeira).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegundaFeira)
            If Not value Then
                SetColumnValue(Columns.SegundaFeira, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.SegundaFeira, CType(0, Boolean))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with SegundaFeira.
    ''' </summary>
    <XmlAttribute("TercaFeira")> _
    Public Property TercaFeira() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TercaFeira)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.TercaFeira, value)
        End Set
    End Property
    
    ''' <summary>
    ''' False nulls the column; True stores False only when it is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TercaFeiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TercaFeira).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TercaFeira)
            If Not value Then
                SetColumnValue(Columns.TercaFeira, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.TercaFeira, CType(0, Boolean))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other weekday flags.
    ''' </summary>
    <XmlAttribute("QuartaFeira")> _
    Public Property QuartaFeira() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuartaFeira)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.QuartaFeira, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property QuartaFeiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuartaFeira).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuartaFeira)
            If Not value Then
                SetColumnValue(Columns.QuartaFeira, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.QuartaFeira, CType(0, Boolean))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other weekday flags.
    ''' </summary>
    <XmlAttribute("QuintaFeira")> _
    Public Property QuintaFeira() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuintaFeira)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.QuintaFeira, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property QuintaFeiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuintaFeira).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.QuintaFeira)
            If Not value Then
                SetColumnValue(Columns.QuintaFeira, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.QuintaFeira, CType(0, Boolean))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the other weekday flags.
    ''' </summary>
    <XmlAttribute("SextaFeira")> _
    Public Property SextaFeira() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SextaFeira)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.SextaFeira, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property SextaFeiraHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SextaFeira).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SextaFeira)
            If Not value Then
                SetColumnValue(Columns.SextaFeira, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.SextaFeira, CType(0, Boolean))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A null CreatedOn reads as the fixed year-1900 DateTime built here, not DateTime.MinValue.
    ''' Check CreatedOnHasValue rather than comparing the result against a sentinel.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim varResult As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            Return If(varResult.HasValue, varResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a null column stores the same year-1900 value the getter already
    ''' substitutes. The value that is read does not change; only the stored value does.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' String columns pass a null straight through as Nothing and have no HasValue pair.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same year-1900 substitution for null as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim varResult As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(varResult.HasValue, varResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' True on a null column stores the year-1900 value; False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A null amount reads as 0. Check Valor_MultiMoedaHasValue before treating 0 as a stored
    ''' value.
    ''' </summary>
    <XmlAttribute("Valor_MultiMoeda")> _
    Public Property Valor_MultiMoeda() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor_MultiMoeda)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Double))
        End Get
        Set
            SetColumnValue(Columns.Valor_MultiMoeda, value)
        End Set
    End Property
    
    ''' <summary>
    ''' True on a null column stores 0; an existing amount is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor_MultiMoedaHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor_MultiMoeda).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor_MultiMoeda)
            If Not value Then
                SetColumnValue(Columns.Valor_MultiMoeda, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Valor_MultiMoeda, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Null reads as False, as with the weekday flags.
    ''' </summary>
    <XmlAttribute("Recebe_MultiMoeda")> _
    Public Property Recebe_MultiMoeda() As Boolean
        Get
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recebe_MultiMoeda)
            Return If(varResult.HasValue, varResult.Value, CType(Nothing, Boolean))
        End Get
        Set
            SetColumnValue(Columns.Recebe_MultiMoeda, value)
        End Set
    End Property
    
    ''' <summary>
    ''' True on a null column stores False; False nulls it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Recebe_MultiMoedaHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recebe_MultiMoeda).HasValue
        End Get
        Set
            Dim varResult As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recebe_MultiMoeda)
            If Not value Then
                SetColumnValue(Columns.Recebe_MultiMoeda, Nothing)
            ElseIf value And Not varResult.HasValue Then
                SetColumnValue(Columns.Recebe_MultiMoeda, CType(0, Boolean))
            End If
        End Set
    End Property
    
#End Region

    
#Region "PrimaryKey Methods"
    
#End Region




    
#Region "Utility Methods"

    
    ''' <summary>
    ''' Creates and saves one new row from the twelve non-key values, leaving the key to the
    ''' auto-increment column. Each nullable non-string column receives a concrete value here, so
    ''' this path writes no nulls to those columns.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer,ByVal varSegundaFeira As Boolean,ByVal varTercaFeira As Boolean,ByVal varQuartaFeira As Boolean,ByVal varQuintaFeira As Boolean,ByVal varSextaFeira As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varValor_MultiMoeda As Double,ByVal varRecebe_MultiMoeda As Boolean)
        Dim item As PessoalDiasSemanaSubRefeicao = New PessoalDiasSemanaSubRefeicao()
        
        item.Fk_Pessoal = varFk_Pessoal
        
        item.SegundaFeira = varSegundaFeira
        
        item.TercaFeira = varTercaFeira
        
        item.QuartaFeira = varQuartaFeira
        
        item.QuintaFeira = varQuintaFeira
        
        item.SextaFeira = varSextaFeira
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Valor_MultiMoeda = varValor_MultiMoeda
        
        item.Recebe_MultiMoeda = varRecebe_MultiMoeda
        
        ' Save receives the user name for the change. Under ASP.NET that is the web request's
        ' user; otherwise it is the current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        
    End Sub
    
	
    ''' <summary>
    ''' Overwrites the row with the given key using all thirteen values, without loading it first.
    ''' Every column, including CreatedOn and CreatedBy, is replaced by what the caller passes.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalDiasSemanaSubRefeicao As Integer,ByVal varFk_Pessoal As Integer,ByVal varSegundaFeira As Boolean,ByVal varTercaFeira As Boolean,ByVal varQuartaFeira As Boolean,ByVal varQuintaFeira As Boolean,ByVal varSextaFeira As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varValor_MultiMoeda As Double,ByVal varRecebe_MultiMoeda As Boolean)
        Dim item As PessoalDiasSemanaSubRefeicao = New PessoalDiasSemanaSubRefeicao()
        
            item.Pk_PessoalDiasSemanaSubRefeicao = varPk_PessoalDiasSemanaSubRefeicao
        
            item.Fk_Pessoal = varFk_Pessoal
        
            item.SegundaFeira = varSegundaFeira
        
            item.TercaFeira = varTercaFeira
        
            item.QuartaFeira = varQuartaFeira
        
            item.QuintaFeira = varQuintaFeira
        
            item.SextaFeira = varSextaFeira
        
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.Valor_MultiMoeda = varValor_MultiMoeda
        
            item.Recebe_MultiMoeda = varRecebe_MultiMoeda
        
        ' A record from New() is marked new. Clearing IsNew makes Save treat it as the existing
        ' row identified by Pk_PessoalDiasSemanaSubRefeicao instead of inserting it.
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
    ''' Each of these accessors returns a column by position, from 0 for the key through 12 for
    ''' Recebe_MultiMoeda, matching the Add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalDiasSemanaSubRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property SegundaFeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property TercaFeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property QuartaFeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property QuintaFeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property SextaFeiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 7 depends on CreatedOn being the eighth column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property Valor_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 12 is the last column added, so it must move if a column is added after
    ''' Recebe_MultiMoeda.
    ''' </summary>
    Public Shared ReadOnly Property Recebe_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
#End Region

    
#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants used by the properties and by LoadByParam callers. Each string must
    ''' name the same column as the ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
         ''' <summary>
         ''' A Visual Basic Structure must declare at least one instance field. This field lets the
         ''' type compile while its shared members hold the names.
         ''' </summary>
         Dim x as Integer
        ''' <summary>
        ''' Spelled with capitals as in the table, for example PK_ here versus Pk_ in the property
        ''' name. GetColumnValue receives this string, not the property name.
        ''' </summary>
        Public Shared Pk_PessoalDiasSemanaSubRefeicao As String = "PK_PessoalDiasSemanaSubRefeicao"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared SegundaFeira As String = "SegundaFeira"
        Public Shared TercaFeira As String = "TercaFeira"
        Public Shared QuartaFeira As String = "QuartaFeira"
        Public Shared QuintaFeira As String = "QuintaFeira"
        Public Shared SextaFeira As String = "SextaFeira"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Valor_MultiMoeda As String = "Valor_MultiMoeda"
        Public Shared Recebe_MultiMoeda As String = "Recebe_MultiMoeda"
    End Structure
    
#End Region
    
End Class
End Namespace
