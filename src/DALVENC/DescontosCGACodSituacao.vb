' Maps rows of the dbo table DescontosCGACodSituacao to objects through SubSonic's ActiveRecord,
' and supplies a list type that can drop loaded rows in memory. The table schema is built once, on
' first need, and registered with the "SubSonicProviderVencimentosP" provider. Every constructor
' builds the schema before it applies defaults or loads a row. Each property reads or writes a
' column by the name held in the Columns structure. Nullable columns read back as 0 or 1 January
' 1900 when null, and each has a HasValue companion that tells or sets whether the column is null.
' The shared Insert and Update methods fill a fresh object from their arguments and save it under
' the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the DescontosCGACodSituacao class.
''' </summary>
<Serializable> _
Public Class DescontosCGACodSituacaoCollection
    Inherits ActiveList(Of DescontosCGACodSituacao, DescontosCGACodSituacaoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>DescontosCGACodSituacaoCollection</returns>
    Function Filter() As DescontosCGACodSituacaoCollection
        ' Walks from the last index down to 0, so removing the item at i shifts only items that
        ' were already checked. For example, with Count = 3 it visits 2, 1 and 0, and removing
        ' index 1 leaves index 0 where it was.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescontosCGACodSituacao = Me(i)
            ' The criteria in wheres act as an AND: an item is dropped as soon as any one
            ' criterion fails. If wheres is empty, no item is removed and the list comes back
            ' unchanged.
            For Each where As Where In wheres
                ' Reset for each criterion, so a result from an earlier criterion never carries
                ' over to the next one.
                Dim remove As Boolean = False
                ' ColumnName is looked up as a public property name on the item, and the lookup
                ' ignores case.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' ColumnName must match a public instance property, because GetProperty returns
                ' Nothing when none matches and CanRead is then read on Nothing. A property
                ' without a getter leaves remove False, so that criterion keeps the item.
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated here. A criterion with any other
                    ' comparison leaves remove False, which keeps the item as far as that
                    ' criterion goes.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values by type as well as by value.
                            ' An Integer property holding 5 does not equal a Long parameter of 5,
                            ' so that item is removed.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    ' Removes by reference rather than by index. Exit For then skips the remaining
                    ' criteria, since the item is already gone.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance after changing it in place, not a filtered copy, so the
        ' caller's original list loses the removed items too.
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the DescontosCGACodSituacao table.
''' </summary>
<Serializable> _
Public Class DescontosCGACodSituacao
    Inherits ActiveRecord(Of DescontosCGACodSituacao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The order matters. The schema must exist before SetDefaults can assign column values, and
    ''' MarkNew comes last so that a later Save inserts a new row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs in place of SetDefaults. When it is
    ''' False, no default runs at all and the object starts with no column values set.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' The constructors go through this method to apply defaults; the parameterless and loading
    ''' constructors call it after SetSQLProps.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Builds the schema and applies defaults, then loads by primary key. MarkNew is not called
    ''' here, so the record's state comes from the load rather than being forced to new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but loads by any column, given as a name and a value; a name
    ''' from the Columns structure matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called by every constructor and by the Schema getter. It only forwards to GetTableSchema,
    ''' whose guard makes repeated calls cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Lazily builds the schema the first time it is read. CreateQuery and the column accessors go
    ''' through this property, so they work before any instance exists.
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
    ''' The IsSchemaInitialized guard builds the table definition only once. Later calls from
    ''' constructors return without rebuilding or registering it again.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DescontosCGACodSituacao", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The schema name is combined with the table name when queries are built, so the table
            ' is addressed as dbo.DescontosCGACodSituacao.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
            ' The order in which columns are added fixes their indexes: 0 IDVencimento, 1
            ' IDCodSituacao, 2 Remuneracao, 3 Desconto, 4 DataEfeito, 5 ID, 6 to 11 the audit
            ' columns, 12 NumeroDiasCGA. The *Column accessors near the end depend on this order.
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            ' Nullable in the schema, which is why the IDVencimento property falls back to 0 and
            ' has an IDVencimentoHasValue companion.
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            schema.Columns.Add(colvarIDVencimento)

            Dim colvarIDCodSituacao As New TableSchema.TableColumn(schema)
            colvarIDCodSituacao.ColumnName = "IDCodSituacao"
            colvarIDCodSituacao.DataType = DbType.Int32
            colvarIDCodSituacao.MaxLength = 0
            colvarIDCodSituacao.AutoIncrement = False
            colvarIDCodSituacao.IsNullable = True
            colvarIDCodSituacao.IsPrimaryKey = False
            colvarIDCodSituacao.IsForeignKey = False
            colvarIDCodSituacao.IsReadOnly = False

            schema.Columns.Add(colvarIDCodSituacao)

            Dim colvarRemuneracao As New TableSchema.TableColumn(schema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            ' Double columns such as this one read back as 0 when null, through their property
            ' getters.
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao)

            Dim colvarDesconto As New TableSchema.TableColumn(schema)
            colvarDesconto.ColumnName = "Desconto"
            colvarDesconto.DataType = DbType.Double
            colvarDesconto.MaxLength = 0
            colvarDesconto.AutoIncrement = False
            colvarDesconto.IsNullable = True
            colvarDesconto.IsPrimaryKey = False
            colvarDesconto.IsForeignKey = False
            colvarDesconto.IsReadOnly = False

            schema.Columns.Add(colvarDesconto)

            Dim colvarDataEfeito As New TableSchema.TableColumn(schema)
            colvarDataEfeito.ColumnName = "DataEfeito"
            colvarDataEfeito.DataType = DbType.DateTime
            colvarDataEfeito.MaxLength = 0
            colvarDataEfeito.AutoIncrement = False
            colvarDataEfeito.IsNullable = True
            colvarDataEfeito.IsPrimaryKey = False
            colvarDataEfeito.IsForeignKey = False
            colvarDataEfeito.IsReadOnly = False

            schema.Columns.Add(colvarDataEfeito)

            ' ID is the only column that is not nullable. It is the primary key and
            ' auto-increments, so the database assigns it on insert, and Update must supply it to
            ' find the row.
            Dim colvarId As New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schema.Columns.Add(colvarId)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString with MaxLength 100 describes a non-Unicode text column of at most 100
            ' characters; the same holds for ModifiedBy and DeletedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            Dim colvarNumeroDiasCGA As New TableSchema.TableColumn(schema)
            colvarNumeroDiasCGA.ColumnName = "NumeroDiasCGA"
            colvarNumeroDiasCGA.DataType = DbType.Double
            colvarNumeroDiasCGA.MaxLength = 0
            colvarNumeroDiasCGA.AutoIncrement = False
            colvarNumeroDiasCGA.IsNullable = True
            colvarNumeroDiasCGA.IsPrimaryKey = False
            colvarNumeroDiasCGA.IsForeignKey = False
            colvarNumeroDiasCGA.IsReadOnly = False

            schema.Columns.Add(colvarNumeroDiasCGA)

            ' BaseSchema is assigned before the schema is registered with the provider, so the
            ' Schema getter sees it from then on.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosCGACodSituacao", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Goes through the Schema property rather than BaseSchema, so the schema is built first if
    ''' nothing has touched it yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Null reads as 0, so 0 cannot tell a stored zero from a missing value; IDVencimentoHasValue
    ''' makes that distinction.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a non-null Integer. Setting IDVencimentoHasValue to False
            ' is the only way here to make the column null.
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so only the value attribute is written and a null column
    ''' serializes as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False stores null. True on a null column stores 0, and True on a column that already
            ' has a value leaves that value as it is.
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("IDCodSituacao")> _
    Public Property IDCodSituacao() As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodSituacao)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDCodSituacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDCodSituacaoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodSituacao) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDCodSituacao, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodSituacao) Is Nothing Then
                SetColumnValue(Columns.IDCodSituacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as IDVencimento but Double: null reads as 0.0 and a set value is never null.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Remuneracao)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.Remuneracao) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False nulls Remuneracao; True fills a null with 0 and leaves any existing amount
            ' alone.
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Remuneracao) Is Nothing Then
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Desconto")> _
    Public Property Desconto() As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DescontoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False nulls Desconto; True fills a null with 0 and leaves any existing amount alone.
            If Not value Then
                SetColumnValue(Columns.Desconto, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto) Is Nothing Then
                SetColumnValue(Columns.Desconto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataEfeito")> _
    Public Property DataEfeito() As Date
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEfeito)
            If Not result.HasValue Then
                ' 1 January 1900 is the sentinel for a null date. A row with DataEfeito NULL reads
                ' as 1900-01-01, which can't be told apart from a stored 1900-01-01 without
                ' DataEfeitoHasValue.
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataEfeito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataEfeitoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEfeito) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataEfeito, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEfeito) Is Nothing Then
                ' Setting HasValue to True on a null date stores the same 1900-01-01 sentinel that
                ' the getter returns for null, so reading the date shows no change while the
                ' column stops being null.
                SetColumnValue(Columns.DataEfeito, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            ' Read as a plain Integer with no null fallback, matching the non-nullable primary key
            ' column.
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            ' The audit date columns CreatedOn, ModifiedOn and DeletedOn use the same 1900-01-01
            ' fallback for null as DataEfeito.
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Text columns have no HasValue companion; the value comes back as stored and may be
            ' Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            ' A null DeletedOn reads as 1900-01-01, so a row with no deletion date shows that
            ' sentinel; DeletedOnHasValue tells the two apart.
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("NumeroDiasCGA")> _
    Public Property NumeroDiasCGA() As Double
        Get
            ' Null reads as 0.0, the same as a stored zero; NumeroDiasCGAHasValue tells the two
            ' apart.
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasCGA)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDiasCGA, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroDiasCGAHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasCGA) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumeroDiasCGA, Nothing)
            ElseIf value And GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasCGA) Is Nothing Then
                SetColumnValue(Columns.NumeroDiasCGA, 0)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region ".ctors and Default Settings"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a new object with the default constructor, so it is marked new and Save inserts it.
    ''' Id is not a parameter because the database assigns it. The numeric and date parameters are
    ''' not nullable, so each of those columns is written with a value, never null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDCodSituacao As Integer, ByVal varRemuneracao As Double, ByVal varDesconto As Double, ByVal varDataEfeito As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroDiasCGA As Double)
        Dim item As New DescontosCGACodSituacao
        item.IDVencimento = varIDVencimento
        item.IDCodSituacao = varIDCodSituacao
        item.Remuneracao = varRemuneracao
        item.Desconto = varDesconto
        ' A caller who wants 'no date' has to pass something, for example New Date(1900, 1, 1);
        ' that date is stored as a real value and is not turned back into null.
        item.DataEfeito = varDataEfeito
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.NumeroDiasCGA = varNumeroDiasCGA

        ' Inside a web request, the name of the request's user is passed to Save. Outside one, for
        ' example in a service or test, the current thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Does not load the row first. Every column, including the audit columns, is overwritten with
    ''' the arguments, so a caller must pass all current values to avoid changing them.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDVencimento As Integer, ByVal varIDCodSituacao As Integer, ByVal varRemuneracao As Double, ByVal varDesconto As Double, ByVal varDataEfeito As DateTime, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroDiasCGA As Double)
        Dim item As New DescontosCGACodSituacao
        item.IDVencimento = varIDVencimento
        item.IDCodSituacao = varIDCodSituacao
        item.Remuneracao = varRemuneracao
        item.Desconto = varDesconto
        item.DataEfeito = varDataEfeito
        ' Id selects the row to update; it must be the key of an existing row.
        item.Id = varId
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.NumeroDiasCGA = varNumeroDiasCGA

        ' Clears the new flag that the default constructor set, so Save issues an update keyed on
        ' Id rather than an insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Eager Load Collections"

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 holds only because IDVencimento is the first column added in GetTableSchema;
    ''' reordering those Add calls breaks every accessor below.
    ''' </summary>
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDCodSituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataEfeitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5, because ID is the sixth column added, after DataEfeito.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasCGAColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last column added; a column added after NumeroDiasCGA would take
            ' index 13 and need its own accessor.
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names passed to GetColumnValue and SetColumnValue, so each string must
    ''' equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDCodSituacao As String = "IDCodSituacao"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared Desconto As String = "Desconto"
        Public Shared DataEfeito As String = "DataEfeito"
        ''' <summary>
        ''' The field is named Id but holds "ID", the exact column name used in the schema.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        ''' <summary>
        ''' These shared fields are not ReadOnly, so assigning one changes the column name every
        ''' instance looks up from then on.
        ''' </summary>
        Public Shared NumeroDiasCGA As String = "NumeroDiasCGA"

    End Structure

#End Region
End Class
End Namespace
