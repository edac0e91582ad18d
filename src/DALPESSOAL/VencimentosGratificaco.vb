' Maps one row of the VencimentosGratificacoes table onto a SubSonic ActiveRecord, so callers read
' and write columns through typed properties and persist them with Save. Every constructor first
' calls SetSQLProps, which builds the shared table schema once and registers it with the
' SubSonicProviderGalmelioPessoal provider. The Schema property, CreateQuery and the typed column
' accessors use that same shared schema and build it on demand if no record has been constructed
' yet. The properties go through GetColumnValue and SetColumnValue, keyed by the names in the
' Columns structure; they turn database NULL into 0 or a fixed year-1900 date on read, and a
' companion HasValue property tells NULL apart. The shared Insert and Update helpers fill a fresh
' record from arguments and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed record for the VencimentosGratificacoes table.
''' </summary>
<Serializable()> _
Public Class VencimentosGratificaco
    Inherits ActiveRecord(Of VencimentosGratificaco)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Constructor for a brand-new row. The schema must exist before SetDefaults can fill column
    ''' defaults, and MarkNew comes last so the record is flagged as new for the next Save.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With useDatabaseDefaults False this form applies no defaults at all, unlike the
    ''' parameterless constructor, so columns start unset. With True it uses ForceDefaults instead
    ''' of SetDefaults. Either way the record ends marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' The parameterless, key and column-value constructors get their defaults through this
    ''' wrapper; the Boolean constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied before the load, and unlike the
    ''' first two constructors this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching a column against a value. columnName is a database column name, such as a
    ''' string from the Columns structure; for example, Columns.Fk_Vencimento carries FK_Vencimento,
    ''' not the property's spelling.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. After the first build it costs only the
    ''' IsSchemaInitialized check inside GetTableSchema.
    ''' </summary>
    Protected Overloads Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared, so it works without an instance. When BaseSchema is still Nothing it builds the
    ''' schema on the spot, which lets CreateQuery and the typed column accessors run before any
    ''' record exists.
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
    ''' Builds the definition for all thirteen columns, but only while IsSchemaInitialized is False,
    ''' so the schema is created once and shared rather than rebuilt per record.
    ''' </summary>
    Private Overloads Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentosGratificacoes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Columns are appended in a fixed order below. The typed column accessors read them by
            ' position, so inserting, removing or reordering an Add shifts the meaning of every
            ' index from 0 to 12.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"

            Dim column As TableSchema.TableColumn

            ' Primary key: an identity column (AutoIncrement) that is not nullable, which is why
            ' Insert never assigns it and Update must.
            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "PK_VencimentoGratificacao"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = True
            column.IsNullable = False
            column.IsPrimaryKey = True
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            ' Both FK_ columns are declared as nullable Int32. Their property getters report NULL
            ' as 0, so a missing key and a key of 0 look the same except through the HasValue
            ' properties.
            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "FK_Vencimento"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "FK_TipoGratificacao"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            ' Valor and the other numeric columns are Double, so they hold binary floating-point
            ' values. MaxLength stays 0 for every non-string column; only CreatedBy and ModifiedBy
            ' set a length.
            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "Valor"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ValorFixo"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ValorFixoR"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            ' Audit date columns are nullable DateTime. The CreatedOn and ModifiedOn getters
            ' return a fixed year-1900 date when these are NULL.
            column.ColumnName = "CreatedOn"
            column.DataType = DbType.DateTime
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "CreatedBy"
            ' AnsiString is a non-Unicode string type, capped here at 255 characters; ModifiedBy
            ' repeats the same definition.
            column.DataType = DbType.AnsiString
            column.MaxLength = 255
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ModifiedOn"
            column.DataType = DbType.DateTime
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ModifiedBy"
            column.DataType = DbType.AnsiString
            column.MaxLength = 255
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ValorBaseGratificacao"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "DiasDeFaltas"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            column = New TableSchema.TableColumn(schema)
            column.ColumnName = "ValorTotalFaltas"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            schema.Columns.Add(column)

            ' Setting BaseSchema stops the Schema property from rebuilding. Registering the schema
            ' with the provider under the table name lets queries built later resolve this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosGratificacoes", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query over this table. Going through Schema guarantees that the schema is
    ''' built and registered, even when no record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The key is read as a plain Integer with no NULL handling, since its column is declared not
    ''' nullable. Update assigns it to choose which row Save writes.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoGratificacao")> _
    Public Property Pk_VencimentoGratificacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoGratificacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoGratificacao, value)
        End Set
    End Property


    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' The value is read as Nullable so NULL can be detected, then reported as 0. For
            ' example, a row with FK_Vencimento NULL gives Fk_Vencimento = 0 and
            ' Fk_VencimentoHasValue = False.
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer assigned here, including 0, is stored as a real value, so
            ' Fk_VencimentoHasValue reads True afterwards.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Exposes the NULL state that the Fk_Vencimento getter hides. XmlIgnore keeps this derived
    ''' flag out of the XML attributes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True on a NULL column writes 0. Setting True when
            ' a value is already stored changes nothing, so 42 stays 42.
            Dim entity = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Fk_TipoGratificacao")> _
    Public Property Fk_TipoGratificacao() As Integer
        Get
            ' Uses the same NULL-to-0 mapping as Fk_Vencimento; Fk_TipoGratificacaoHasValue is the
            ' only way to see that the column is NULL.
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoGratificacao)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoGratificacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TipoGratificacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoGratificacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning True only replaces a NULL with 0; it never resets a stored type id.
            Dim entity = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoGratificacao)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoGratificacao, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.Fk_TipoGratificacao, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            ' A NULL Valor reads as 0.0, so totals built from this property count missing values
            ' as zero unless ValorHasValue is checked first.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to NULL; setting True seeds 0 only when the column
            ' is NULL and keeps any stored value.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
            If Not value Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
        Get
            ' Uses the same NULL-to-0.0 rule as Valor.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorFixoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Has the same three outcomes as the other HasValue setters: False gives NULL, True on
            ' NULL gives 0, and True on a stored value keeps it.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR() As Double
        Get
            ' Follows the same pattern for ValorFixoR; 0.0 is returned when the column is NULL.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorFixoRHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True here cannot overwrite an existing ValorFixoR; only a NULL becomes 0.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A NULL date comes back as the year-1900 date built by New Date(1900, 1, 1). A stored
            ' date equal to that value can only be told from NULL through CreatedOnHasValue.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not ret.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL CreatedOn writes the same year-1900 date that the getter
            ' already returns. The CreatedOn reading therefore stays the same, and only
            ' CreatedOnHasValue flips to True.
            Dim entity = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no default substitution and no HasValue companion. The getter
            ' returns whatever GetColumnValue(Of String) yields, and the setter passes the
            ' caller's value through, including Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' Uses the same year-1900 substitute as CreatedOn when ModifiedOn is NULL.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not ret.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False makes ModifiedOn NULL. Setting True on NULL stores the year-1900 date,
            ' which leaves the getter's result unchanged.
            Dim entity = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Passes the string through unchanged, like CreatedBy.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property


    <XmlAttribute("ValorBaseGratificacao")> _
    Public Property ValorBaseGratificacao() As Double
        Get
            ' Returns 0.0 when ValorBaseGratificacao is NULL; check ValorBaseGratificacaoHasValue
            ' to tell a real zero apart.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorBaseGratificacao)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorBaseGratificacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorBaseGratificacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorBaseGratificacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on NULL seeds 0 and keeps any existing base value; setting False stores
            ' NULL.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorBaseGratificacao)
            If Not value Then
                SetColumnValue(Columns.ValorBaseGratificacao, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.ValorBaseGratificacao, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiasDeFaltas")> _
    Public Property DiasDeFaltas() As Double
        Get
            ' Declared as Double, so fractional counts such as 1.5 are stored as given. NULL reads
            ' as 0.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.DiasDeFaltas)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasDeFaltas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasDeFaltasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.DiasDeFaltas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False makes DiasDeFaltas NULL; setting True seeds 0 only if the column is
            ' NULL.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.DiasDeFaltas)
            If Not value Then
                SetColumnValue(Columns.DiasDeFaltas, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.DiasDeFaltas, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorTotalFaltas")> _
    Public Property ValorTotalFaltas() As Double
        Get
            ' Returns 0.0 when ValorTotalFaltas is NULL. Nothing in this record computes this
            ' value from DiasDeFaltas; it holds whatever was stored.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalFaltas)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalFaltas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalFaltasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalFaltas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as the other numeric HasValue setters: a stored
            ' ValorTotalFaltas survives True, and only NULL becomes 0.
            Dim entity = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalFaltas)
            If Not value Then
                SetColumnValue(Columns.ValorTotalFaltas, Nothing)
            ElseIf value And Not entity.HasValue Then
                'set a new one
                SetColumnValue(Columns.ValorTotalFaltas, 0)
            End If
        End Set
    End Property

#End Region
#Region "Inserts & Updates"
    ''' <summary>
    ''' Builds the record through the parameterless constructor, so it is marked new and Save
    ''' inserts it, leaving the key to the identity column. Every nullable column receives the
    ''' passed value, so this helper never stores NULL: passing 0 stores 0, and passing the
    ''' year-1900 date stores that date.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varFk_TipoGratificacao As Integer, ByVal varValor As Double, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varValorBaseGratificacao As Double, ByVal varDiasDeFaltas As Double, ByVal varValorTotalFaltas As Double)
        Dim item As New VencimentosGratificaco()
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_TipoGratificacao = varFk_TipoGratificacao
        item.Valor = varValor
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.ValorBaseGratificacao = varValorBaseGratificacao
        item.DiasDeFaltas = varDiasDeFaltas
        item.ValorTotalFaltas = varValorTotalFaltas

        ' The name handed to Save is the web request's user when an HttpContext exists, and
        ' otherwise the current thread principal's identity name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Writes a whole row without reading it first. A fresh record gets the key and every column
    ''' from the arguments, so a column meant to stay unchanged must still be passed its current
    ''' value, or it is overwritten.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoGratificacao As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_TipoGratificacao As Integer, ByVal varValor As Double, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varValorBaseGratificacao As Double, ByVal varDiasDeFaltas As Double, ByVal varValorTotalFaltas As Double)
        Dim item As New VencimentosGratificaco()
        item.Pk_VencimentoGratificacao = varPk_VencimentoGratificacao
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_TipoGratificacao = varFk_TipoGratificacao
        item.Valor = varValor
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.ValorBaseGratificacao = varValorBaseGratificacao
        item.DiasDeFaltas = varDiasDeFaltas
        item.ValorTotalFaltas = varValorTotalFaltas
        ' Clearing IsNew after the assignments makes Save update the row whose key is
        ' varPk_VencimentoGratificacao instead of inserting a new one.
        item.IsNew = False

        ' Chooses the user name for Save the same way as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional lookup through Schema, which builds the schema if needed. Index 0 is the first
    ''' column added in GetTableSchema, the primary key, and each accessor below moves one position
    ''' further.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoGratificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_TipoGratificacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is the third Add, FK_TipoGratificacao; this stays correct only while the Add
            ' order in GetTableSchema is unchanged.
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is the seventh Add, CreatedOn, which comes after the three Valor columns.
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is ModifiedBy, the second AnsiString column.
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property ValorBaseGratificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property DiasDeFaltasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property ValorTotalFaltasColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last of the thirteen columns; an index beyond this has no column
            ' behind it.
            Return Schema.Columns(12)
        End Get
    End Property


#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the exact database column names, including the upper-case PK_ and FK_ prefixes that
    ''' the property names do not use. The property accessors key column values by these strings.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field meets
        ''' that rule.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' PK_ here differs from Pk_ in the property name. Column lookups go by this string, so it
        ''' must match the database column rather than the property.
        ''' </summary>
        Public Shared Pk_VencimentoGratificacao As String = "PK_VencimentoGratificacao"

        Public Shared Fk_Vencimento As String = "FK_Vencimento"


        Public Shared Fk_TipoGratificacao As String = "FK_TipoGratificacao"


        Public Shared Valor As String = "Valor"


        Public Shared ValorFixo As String = "ValorFixo"


        Public Shared ValorFixoR As String = "ValorFixoR"


        Public Shared CreatedOn As String = "CreatedOn"


        Public Shared CreatedBy As String = "CreatedBy"


        Public Shared ModifiedOn As String = "ModifiedOn"


        Public Shared ModifiedBy As String = "ModifiedBy"


        Public Shared ValorBaseGratificacao As String = "ValorBaseGratificacao"


        Public Shared DiasDeFaltas As String = "DiasDeFaltas"


        ''' <summary>
        ''' This is the last of the thirteen names. It matches the final column added in
        ''' GetTableSchema and index 12 in ValorTotalFaltasColumn.
        ''' </summary>
        Public Shared ValorTotalFaltas As String = "ValorTotalFaltas"


    End Structure

#End Region
End Class
End Namespace
