' Maps one row of the LE_LeiteEscolarMensal table onto a SubSonic ActiveRecord object, with typed
' properties over fifteen columns: an auto-increment key, an integer reference, a type text, eight
' Double quantities and four creation and modification columns. Each constructor first builds the
' shared table schema once, so the name strings in the Columns structure, the property getters and
' setters and the index-based column accessors all resolve against one column list. Nullable
' numeric and date columns read back as 0, 0.0 or 1 January 1900 when null, with a paired HasValue
' property to tell null apart from a stored value. The shared Insert and Update helpers fill a
' fresh instance from their arguments and save it under the current user's identity name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' ActiveRecord class which wraps the LE_LeiteEscolarMensal table.
''' </summary>
<Serializable()> _
Public Class LeiteEscolarMensal
    Inherits ActiveRecord(Of LeiteEscolarMensal)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record for inserting. The schema is set up before SetDefaults so the column
    ''' list exists when defaults are applied, and MarkNew comes last so a later Save inserts a row
    ''' rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults: with True it applies
    ''' the base class's ForceDefaults instead, and with False the record gets no default pass at
    ''' all before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Wrapper kept so the constructors share one call to the base class's SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value; MarkNew is not called here, so the record's new
    ''' or loaded state comes from LoadByKey. Defaults are set first and then overwritten by
    ''' whatever the load fills in.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching a single column against a value, for example Columns.Tipo and a
    ''' text, instead of by key; pass the column name strings from the Columns structure so they
    ''' match the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property go through here, so the schema is always built
    ''' before any column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor: the first caller that finds BaseSchema unset triggers the schema build, so
    ''' shared members such as CreateQuery and the typed column accessors work even before any
    ''' instance exists.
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
    ''' The IsSchemaInitialized guard keeps the build to one pass per type. The order of the
    ''' Columns.Add calls below fixes each column's index, and the typed column accessors further
    ''' down read by those indexes, so reordering, adding or removing a column here means updating
    ''' them too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("LE_LeiteEscolarMensal", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' A fresh collection is needed before any column is added.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"

            'columns
            Dim colvarPk_LeiteEscolarMensal As New TableSchema.TableColumn(schemaTable)
            ' The key is marked auto-increment, so the database assigns it on insert; Insert never
            ' sets Pk_LeiteEscolarMensal, and Update uses it to pick the row.
            colvarPk_LeiteEscolarMensal.ColumnName = "PK_LeiteEscolarMensal"
            colvarPk_LeiteEscolarMensal.DataType = DbType.Int32
            colvarPk_LeiteEscolarMensal.MaxLength = 0
            colvarPk_LeiteEscolarMensal.AutoIncrement = True
            colvarPk_LeiteEscolarMensal.IsNullable = False
            colvarPk_LeiteEscolarMensal.IsPrimaryKey = True
            colvarPk_LeiteEscolarMensal.IsForeignKey = False
            colvarPk_LeiteEscolarMensal.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_LeiteEscolarMensal)

            ' Nullable Int32; its property maps a null to 0, so use Fk_LeiteEscolarHasValue to
            ' tell a missing reference from a stored zero.
            Dim colvarFk_LeiteEscolar As New TableSchema.TableColumn(schemaTable)
            colvarFk_LeiteEscolar.ColumnName = "FK_LeiteEscolar"
            colvarFk_LeiteEscolar.DataType = DbType.Int32
            colvarFk_LeiteEscolar.MaxLength = 0
            colvarFk_LeiteEscolar.AutoIncrement = False
            colvarFk_LeiteEscolar.IsNullable = True
            colvarFk_LeiteEscolar.IsPrimaryKey = False
            colvarFk_LeiteEscolar.IsForeignKey = False
            colvarFk_LeiteEscolar.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_LeiteEscolar)

            Dim colvarTipo As New TableSchema.TableColumn(schemaTable)
            colvarTipo.ColumnName = "Tipo"
            ' AnsiString with MaxLength 50, so a longer Tipo value exceeds the column size the
            ' schema declares.
            colvarTipo.DataType = DbType.AnsiString
            colvarTipo.MaxLength = 50
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipo)

            ' The column name keeps the spelling SaldoMesAnteior; the property, the Columns entry
            ' and the name string here must all match it exactly.
            Dim colvarSaldoMesAnteior As New TableSchema.TableColumn(schemaTable)
            colvarSaldoMesAnteior.ColumnName = "SaldoMesAnteior"
            ' The eight Double columns from here to SaldoMesSeguinte all share the same nullable,
            ' non-key layout and the same 0.0-on-null property pattern.
            colvarSaldoMesAnteior.DataType = DbType.Double
            colvarSaldoMesAnteior.MaxLength = 0
            colvarSaldoMesAnteior.AutoIncrement = False
            colvarSaldoMesAnteior.IsNullable = True
            colvarSaldoMesAnteior.IsPrimaryKey = False
            colvarSaldoMesAnteior.IsForeignKey = False
            colvarSaldoMesAnteior.IsReadOnly = False
            schemaTable.Columns.Add(colvarSaldoMesAnteior)

            Dim colvarRecebidoFornecedor As New TableSchema.TableColumn(schemaTable)
            colvarRecebidoFornecedor.ColumnName = "RecebidoFornecedor"
            colvarRecebidoFornecedor.DataType = DbType.Double
            colvarRecebidoFornecedor.MaxLength = 0
            colvarRecebidoFornecedor.AutoIncrement = False
            colvarRecebidoFornecedor.IsNullable = True
            colvarRecebidoFornecedor.IsPrimaryKey = False
            colvarRecebidoFornecedor.IsForeignKey = False
            colvarRecebidoFornecedor.IsReadOnly = False
            schemaTable.Columns.Add(colvarRecebidoFornecedor)

            Dim colvarRecebidoOutroEE As New TableSchema.TableColumn(schemaTable)
            colvarRecebidoOutroEE.ColumnName = "RecebidoOutroEE"
            colvarRecebidoOutroEE.DataType = DbType.Double
            colvarRecebidoOutroEE.MaxLength = 0
            colvarRecebidoOutroEE.AutoIncrement = False
            colvarRecebidoOutroEE.IsNullable = True
            colvarRecebidoOutroEE.IsPrimaryKey = False
            colvarRecebidoOutroEE.IsForeignKey = False
            colvarRecebidoOutroEE.IsReadOnly = False
            schemaTable.Columns.Add(colvarRecebidoOutroEE)

            Dim colvarPreEscolar As New TableSchema.TableColumn(schemaTable)
            colvarPreEscolar.ColumnName = "PreEscolar"
            colvarPreEscolar.DataType = DbType.Double
            colvarPreEscolar.MaxLength = 0
            colvarPreEscolar.AutoIncrement = False
            colvarPreEscolar.IsNullable = True
            colvarPreEscolar.IsPrimaryKey = False
            colvarPreEscolar.IsForeignKey = False
            colvarPreEscolar.IsReadOnly = False
            schemaTable.Columns.Add(colvarPreEscolar)

            Dim colvarPrimeiroCiclo As New TableSchema.TableColumn(schemaTable)
            colvarPrimeiroCiclo.ColumnName = "PrimeiroCiclo"
            colvarPrimeiroCiclo.DataType = DbType.Double
            colvarPrimeiroCiclo.MaxLength = 0
            colvarPrimeiroCiclo.AutoIncrement = False
            colvarPrimeiroCiclo.IsNullable = True
            colvarPrimeiroCiclo.IsPrimaryKey = False
            colvarPrimeiroCiclo.IsForeignKey = False
            colvarPrimeiroCiclo.IsReadOnly = False
            schemaTable.Columns.Add(colvarPrimeiroCiclo)

            Dim colvarCedidoOutroEE As New TableSchema.TableColumn(schemaTable)
            colvarCedidoOutroEE.ColumnName = "CedidoOutroEE"
            colvarCedidoOutroEE.DataType = DbType.Double
            colvarCedidoOutroEE.MaxLength = 0
            colvarCedidoOutroEE.AutoIncrement = False
            colvarCedidoOutroEE.IsNullable = True
            colvarCedidoOutroEE.IsPrimaryKey = False
            colvarCedidoOutroEE.IsForeignKey = False
            colvarCedidoOutroEE.IsReadOnly = False
            schemaTable.Columns.Add(colvarCedidoOutroEE)

            Dim colvarAnomaliado As New TableSchema.TableColumn(schemaTable)
            colvarAnomaliado.ColumnName = "Anomaliado"
            colvarAnomaliado.DataType = DbType.Double
            colvarAnomaliado.MaxLength = 0
            colvarAnomaliado.AutoIncrement = False
            colvarAnomaliado.IsNullable = True
            colvarAnomaliado.IsPrimaryKey = False
            colvarAnomaliado.IsForeignKey = False
            colvarAnomaliado.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnomaliado)

            Dim colvarSaldoMesSeguinte As New TableSchema.TableColumn(schemaTable)
            colvarSaldoMesSeguinte.ColumnName = "SaldoMesSeguinte"
            colvarSaldoMesSeguinte.DataType = DbType.Double
            colvarSaldoMesSeguinte.MaxLength = 0
            colvarSaldoMesSeguinte.AutoIncrement = False
            colvarSaldoMesSeguinte.IsNullable = True
            colvarSaldoMesSeguinte.IsPrimaryKey = False
            colvarSaldoMesSeguinte.IsForeignKey = False
            colvarSaldoMesSeguinte.IsReadOnly = False
            schemaTable.Columns.Add(colvarSaldoMesSeguinte)

            ' The two DateTime columns are nullable; their properties read a null as 1 January
            ' 1900 rather than throwing.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            ' CreatedBy and ModifiedBy are AnsiString of length 50, like Tipo, and their
            ' properties pass the stored value through with no null mapping.
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' BaseSchema is what the Schema property returns and what its Nothing check tests, so
            ' it is set once the column list is complete.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("LE_LeiteEscolarMensal", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so building a query also builds the schema if no
    ''' instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The key column is not nullable, so this getter reads the Integer directly without the null
    ''' mapping the other numeric properties use.
    ''' </summary>
    <XmlAttribute("Pk_LeiteEscolarMensal")> _
    Public Property Pk_LeiteEscolarMensal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LeiteEscolarMensal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LeiteEscolarMensal, value)
        End Set
    End Property


    <XmlAttribute("Fk_LeiteEscolar")> _
    Public Property Fk_LeiteEscolar() As Integer
        Get
            ' Reads the column as a nullable first and only then as Integer. A null stored value
            ' returns 0, and a stored 7 returns 7; a stored 0 also returns 0, which is why the
            ' HasValue property exists.
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LeiteEscolar) IsNot Nothing, GetColumnValue(Of Integer)(Columns.Fk_LeiteEscolar), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_LeiteEscolar, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML serialization; only the value property is written as
    ''' an attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_LeiteEscolarHasValue() As [Boolean]
        Get
            ' True only when the underlying column value is not null.
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LeiteEscolar) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' Setting False writes Nothing to the column, making it null in the record.
            If Not value Then
                SetColumnValue(Columns.Fk_LeiteEscolar, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LeiteEscolar) IsNot Nothing) Then
                SetColumnValue(Columns.Fk_LeiteEscolar, 0)
            End If
        End Set
    End Property



    ''' <summary>
    ''' Plain pass-through: a null column comes back as Nothing, not an empty string.
    ''' </summary>
    <XmlAttribute("Tipo")> _
    Public Property Tipo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property


    <XmlAttribute("SaldoMesAnteior")> _
    Public Property SaldoMesAnteior() As Double
        Get
            ' Same nullable pattern as Fk_LeiteEscolar but for Double: a null reads as 0.0, a
            ' stored 12.5 reads as 12.5.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesAnteior) IsNot Nothing, GetColumnValue(Of Double)(Columns.SaldoMesAnteior), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoMesAnteior, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoMesAnteiorHasValue() As [Boolean]
        Get
            ' Pair with SaldoMesAnteior to tell a null column from a stored 0.0, since both read
            ' as 0.0.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesAnteior) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            If Not value Then
                SetColumnValue(Columns.SaldoMesAnteior, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesAnteior) IsNot Nothing) Then
                ' Writes 0 only when the column is null, so turning HasValue on over an existing
                ' 12.5 keeps 12.5.
                SetColumnValue(Columns.SaldoMesAnteior, 0)
            End If
        End Set
    End Property



    <XmlAttribute("RecebidoFornecedor")> _
    Public Property RecebidoFornecedor() As Double
        Get
            ' Null reads as 0.0; check RecebidoFornecedorHasValue when null and zero must be
            ' handled differently.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoFornecedor) IsNot Nothing, GetColumnValue(Of Double)(Columns.RecebidoFornecedor), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RecebidoFornecedor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecebidoFornecedorHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoFornecedor) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False clears the column to null; True below fills 0 only if it is null, keeping any
            ' stored amount.
            If Not value Then
                SetColumnValue(Columns.RecebidoFornecedor, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoFornecedor) IsNot Nothing) Then
                SetColumnValue(Columns.RecebidoFornecedor, 0)
            End If
        End Set
    End Property



    <XmlAttribute("RecebidoOutroEE")> _
    Public Property RecebidoOutroEE() As Double
        Get
            ' Null reads as 0.0; RecebidoOutroEEHasValue tells whether a value is actually stored.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoOutroEE) IsNot Nothing, GetColumnValue(Of Double)(Columns.RecebidoOutroEE), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RecebidoOutroEE, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RecebidoOutroEEHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoOutroEE) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True sets 0 only when no value is present.
            If Not value Then
                SetColumnValue(Columns.RecebidoOutroEE, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.RecebidoOutroEE) IsNot Nothing) Then
                SetColumnValue(Columns.RecebidoOutroEE, 0)
            End If
        End Set
    End Property



    <XmlAttribute("PreEscolar")> _
    Public Property PreEscolar() As Double
        Get
            ' Null reads as 0.0, the same as a stored zero.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar) IsNot Nothing, GetColumnValue(Of Double)(Columns.PreEscolar), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PreEscolar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PreEscolarHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True leaves an existing value and fills 0 only over a null.
            If Not value Then
                SetColumnValue(Columns.PreEscolar, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar) IsNot Nothing) Then
                SetColumnValue(Columns.PreEscolar, 0)
            End If
        End Set
    End Property



    <XmlAttribute("PrimeiroCiclo")> _
    Public Property PrimeiroCiclo() As Double
        Get
            ' Null reads as 0.0; PrimeiroCicloHasValue separates the two cases.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo) IsNot Nothing, GetColumnValue(Of Double)(Columns.PrimeiroCiclo), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PrimeiroCiclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrimeiroCicloHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True writes 0 only when it is currently null.
            If Not value Then
                SetColumnValue(Columns.PrimeiroCiclo, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo) IsNot Nothing) Then
                SetColumnValue(Columns.PrimeiroCiclo, 0)
            End If
        End Set
    End Property



    <XmlAttribute("CedidoOutroEE")> _
    Public Property CedidoOutroEE() As Double
        Get
            ' Null reads as 0.0; use CedidoOutroEEHasValue to see whether a value was stored.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.CedidoOutroEE) IsNot Nothing, GetColumnValue(Of Double)(Columns.CedidoOutroEE), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CedidoOutroEE, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CedidoOutroEEHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.CedidoOutroEE) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True writes 0 only over a null.
            If Not value Then
                SetColumnValue(Columns.CedidoOutroEE, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.CedidoOutroEE) IsNot Nothing) Then
                SetColumnValue(Columns.CedidoOutroEE, 0)
            End If
        End Set
    End Property



    <XmlAttribute("Anomaliado")> _
    Public Property Anomaliado() As Double
        Get
            ' Null reads as 0.0, indistinguishable here from a stored zero.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Anomaliado) IsNot Nothing, GetColumnValue(Of Double)(Columns.Anomaliado), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Anomaliado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnomaliadoHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Anomaliado) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True writes 0 only if it is null.
            If Not value Then
                SetColumnValue(Columns.Anomaliado, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Anomaliado) IsNot Nothing) Then
                SetColumnValue(Columns.Anomaliado, 0)
            End If
        End Set
    End Property



    <XmlAttribute("SaldoMesSeguinte")> _
    Public Property SaldoMesSeguinte() As Double
        Get
            ' Null reads as 0.0; SaldoMesSeguinteHasValue tells whether the column holds a value.
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesSeguinte) IsNot Nothing, GetColumnValue(Of Double)(Columns.SaldoMesSeguinte), 0.0R)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoMesSeguinte, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoMesSeguinteHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesSeguinte) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the column; True writes 0 only when no value is present.
            If Not value Then
                SetColumnValue(Columns.SaldoMesSeguinte, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoMesSeguinte) IsNot Nothing) Then
                SetColumnValue(Columns.SaldoMesSeguinte, 0)
            End If
        End Set
    End Property



    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900 rather than DateTime.MinValue, so callers
            ' comparing against a null date must test CreatedOnHasValue instead.
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing, GetColumnValue(Of DateTime)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the date; True fills 1 January 1900 only when it is currently null,
            ' matching the getter's fallback.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property



    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returned as stored; may be Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same fallback as CreatedOn: a null date reads as 1 January 1900.
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing, GetColumnValue(Of DateTime)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As [Boolean]
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As [Boolean])
            ' False nulls the date; True fills 1 January 1900 only over a null, leaving an
            ' existing date alone.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property



    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returned as stored; may be Nothing.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Methods Insert - Update - Delete"

    ''' <summary>
    ''' Creates and saves a new row in one call. Because every property setter is called, every
    ''' nullable column gets a concrete value, so none can be left null through this helper; the key
    ''' is left to the database's auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_LeiteEscolar As Integer, ByVal varTipo As String, ByVal varSaldoMesAnteior As Double, ByVal varRecebidoFornecedor As Double, ByVal varRecebidoOutroEE As Double, ByVal varPreEscolar As Double, ByVal varPrimeiroCiclo As Double, ByVal varCedidoOutroEE As Double, ByVal varAnomaliado As Double, ByVal varSaldoMesSeguinte As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)

        ' The parameterless constructor applies defaults and marks the record new, which is what
        ' makes Save below insert.
        Dim item As New LeiteEscolarMensal()
        item.Fk_LeiteEscolar = varFk_LeiteEscolar
        item.Tipo = varTipo
        item.SaldoMesAnteior = varSaldoMesAnteior
        item.RecebidoFornecedor = varRecebidoFornecedor
        item.RecebidoOutroEE = varRecebidoOutroEE
        item.PreEscolar = varPreEscolar
        item.PrimeiroCiclo = varPrimeiroCiclo
        item.CedidoOutroEE = varCedidoOutroEE
        item.Anomaliado = varAnomaliado
        item.SaldoMesSeguinte = varSaldoMesSeguinte
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Picks the name passed to Save: the web request's user when running under ASP.NET,
        ' otherwise the current thread principal's name. Both branches read Identity.Name, so a
        ' principal must be present.
        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Updates an existing row without loading it first: a fresh instance is filled from the
    ''' arguments, so every column, including CreatedOn and CreatedBy, is overwritten with what the
    ''' caller passes. Pass the current values of any column that should not change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LeiteEscolarMensal As Integer, ByVal varFk_LeiteEscolar As Integer, ByVal varTipo As String, ByVal varSaldoMesAnteior As Double, ByVal varRecebidoFornecedor As Double, ByVal varRecebidoOutroEE As Double, ByVal varPreEscolar As Double, ByVal varPrimeiroCiclo As Double, ByVal varCedidoOutroEE As Double, ByVal varAnomaliado As Double, ByVal varSaldoMesSeguinte As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)

        Dim item As New LeiteEscolarMensal()
        ' The key picks which row the update targets.
        item.Pk_LeiteEscolarMensal = varPk_LeiteEscolarMensal
        item.Fk_LeiteEscolar = varFk_LeiteEscolar
        item.Tipo = varTipo
        item.SaldoMesAnteior = varSaldoMesAnteior
        item.RecebidoFornecedor = varRecebidoFornecedor
        item.RecebidoOutroEE = varRecebidoOutroEE
        item.PreEscolar = varPreEscolar
        item.PrimeiroCiclo = varPrimeiroCiclo
        item.CedidoOutroEE = varCedidoOutroEE
        item.Anomaliado = varAnomaliado
        item.SaldoMesSeguinte = varSaldoMesSeguinte
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew after the setters turns Save into an update of the row with this key;
        ' without it the record would stay marked new and Save would try an insert.
        item.IsNew = False

        ' Same identity choice as Insert.
        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor reads the schema by position, so it depends on the Columns.Add order in
    ''' GetTableSchema; index 0 is the key column because it is added first.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LeiteEscolarMensalColumn() As TableSchema.TableColumn
        Get
            ' Goes through Schema, so the schema is built on first use.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_LeiteEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoMesAnteiorColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is the fourth column added, SaldoMesAnteior, after the key, FK_LeiteEscolar
            ' and Tipo.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property RecebidoFornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property RecebidoOutroEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property PreEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property PrimeiroCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CedidoOutroEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property AnomaliadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoMesSeguinteColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is the eleventh column added, the last of the eight Double columns.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 11 to 14 are the two date columns and two text columns, in the order
            ' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy.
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
            ' Index 14 is the last column added; an index past it would fail at runtime.
            Return Schema.Columns(14)
        End Get
    End Property


#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Shared name strings used by the property getters and setters to address columns; each must
    ''' equal a ColumnName set in GetTableSchema, since lookups are by name.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field exists
        ''' only to make the structure legal; it is never read.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The string keeps the database's PK_ capitalization, while the field name is Pk_.
        ''' </summary>
        Public Shared Pk_LeiteEscolarMensal As String = "PK_LeiteEscolarMensal"
        Public Shared Fk_LeiteEscolar As String = "FK_LeiteEscolar"
        Public Shared Tipo As String = "Tipo"
        ''' <summary>
        ''' Keeps the SaldoMesAnteior spelling so the lookup matches the schema's column name.
        ''' </summary>
        Public Shared SaldoMesAnteior As String = "SaldoMesAnteior"
        Public Shared RecebidoFornecedor As String = "RecebidoFornecedor"
        Public Shared RecebidoOutroEE As String = "RecebidoOutroEE"
        Public Shared PreEscolar As String = "PreEscolar"
        Public Shared PrimeiroCiclo As String = "PrimeiroCiclo"
        Public Shared CedidoOutroEE As String = "CedidoOutroEE"
        Public Shared Anomaliado As String = "Anomaliado"
        Public Shared SaldoMesSeguinte As String = "SaldoMesSeguinte"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

End Class

End Namespace
