' Maps one database table onto a SubSonic ActiveRecord class and adds a collection type that can
' prune its own items by equality conditions. The record class builds its table schema once, on
' first use. It stores that schema in the shared base and registers it with the named data
' provider so queries can find it later. Typed properties read and write column values by name
' through the base class's column store. For nullable columns they swap NULL for a fixed default,
' and companion HasValue properties expose and control the real null state. Two shared helpers
' build a record from plain arguments and save it, tagged with the current user's name.
Option Strict Off
Imports SubSonic
Imports System.Xml.Serialization


Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the DescontosFGCT class.
''' </summary>
<Serializable()> _
Public Class DescontosFGCTCollection
Inherits ActiveList(Of DescontosFGCT, DescontosFGCTCollection)
    ''' <summary>
    ''' Empty constructor; the item list and the where conditions live in the ActiveList base.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, every item that fails an Equals condition in the base's where list, then
    ''' returns this same instance rather than a copy. Conditions with any other comparison type
    ''' never cause a removal. An empty where list leaves the collection unchanged.
    ''' </summary>
    Public Function Filter() As DescontosFGCTCollection
        ' The walk runs backwards because Remove shifts later items down by one. Going from Count
        ' - 1 to 0, a removal at index i only moves items already visited. Walking forwards would
        ' skip the item that slides into the freed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim o As DescontosFGCT = Me(i)
            ' Each item is tested against the conditions in order, and the first condition it
            ' fails ends the tests for that item.
            For Each w As Where In Me.wheres
                ' The flag is reset for every condition, so one failed condition is enough to mark
                ' the item for removal.
                Dim shouldRemove As Boolean = False
                ' The property is looked up by the condition's column name on the item's runtime
                ' type. The lookup ignores case, so a column "idvencimento" still matches a
                ' property named IDVencimento.
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(o, Nothing)
                    ' Only Comparison.Equals is acted on; other comparison kinds fall through with
                    ' shouldRemove still False.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares by value for boxed numbers, but the types
                            ' must match too. A boxed Integer 5 does not equal a boxed Long 5, so
                            ' such an item is removed.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    ' After the item is removed, Exit For leaves the condition loop so no further
                    ' conditions are tested against an item that is already gone.
                    Me.Remove(o)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the DescontosFCT table.
''' </summary>
<Serializable()> _
Partial Public Class DescontosFCT
    Inherits ActiveRecord(Of DescontosFCT)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' A blank record: the schema is ensured first, so later column access has a table to work
    ''' against. Code-side defaults are applied next, and the record is marked new so Save inserts
    ''' it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With useDatabaseDefaults True, the column defaults come from ForceDefaults instead of
    ''' SetDefaults. With False, neither is applied and the columns start unset. Either way the
    ''' record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' A thin wrapper so the loading constructors and the default one share the same defaulting
    ''' step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set before the load, so columns the load
    ''' fills replace them. MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals the given value. The column name should match a name
    ''' in the Columns structure, such as Columns.Mes.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Runs on every construction. The schema is still built only once, because GetTableSchema
    ''' checks IsSchemaInitialized first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared entry point to the table description. If nothing has set BaseSchema yet, it builds
    ''' the schema on demand, so static helpers such as CreateQuery and the typed column properties
    ''' work before any instance exists.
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
    ''' Builds the column list for the table and publishes it in two places: BaseSchema for this
    ''' class, and the named provider's schema registry for query building. The provider name
    ''' appears twice and both places must match.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The guard makes repeated calls from every constructor cheap and keeps the schema from
        ' being rebuilt or registered twice.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("DescontosFCT", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The columns are added in a fixed order. Their positions, ID at 0 through DeletedBy
            ' at 12, are what the typed column properties below index by, so inserting or
            ' reordering a column here shifts those indexes.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarId As New TableSchema.TableColumn(schemaTable)
            ' The database name is "ID", in upper case, while the property is Id. Case-insensitive
            ' lookups such as the collection's Filter still match the two.
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' The key is generated by the database, so an insert does not need a value for it.
            ' Update relies on the caller supplying the existing key instead.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schemaTable.Columns.Add(colvarId)

            ' The remaining columns are all nullable in the schema, which is why their properties
            ' below come with HasValue companions.
            Dim colvarIDVencimento As New TableSchema.TableColumn(schemaTable)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDVencimento)

            Dim colvarIDFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDFuncionario)

            Dim colvarAnoCivil As New TableSchema.TableColumn(schemaTable)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoCivil)

            Dim colvarMes As New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            schemaTable.Columns.Add(colvarMes)

            Dim colvarValorFunc As New TableSchema.TableColumn(schemaTable)
            colvarValorFunc.ColumnName = "ValorFunc"
            ' DbType.Double maps to the Double properties ValorFunc and ValorEntidade, which
            ' report 0 in place of NULL.
            colvarValorFunc.DataType = DbType.Double
            colvarValorFunc.MaxLength = 0
            colvarValorFunc.AutoIncrement = False
            colvarValorFunc.IsNullable = True
            colvarValorFunc.IsPrimaryKey = False
            colvarValorFunc.IsForeignKey = False
            colvarValorFunc.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorFunc)

            Dim colvarValorEntidade As New TableSchema.TableColumn(schemaTable)
            colvarValorEntidade.ColumnName = "ValorEntidade"
            colvarValorEntidade.DataType = DbType.Double
            colvarValorEntidade.MaxLength = 0
            colvarValorEntidade.AutoIncrement = False
            colvarValorEntidade.IsNullable = True
            colvarValorEntidade.IsPrimaryKey = False
            colvarValorEntidade.IsForeignKey = False
            colvarValorEntidade.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorEntidade)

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

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The three user-name columns are ANSI strings capped at 100 characters in the schema,
            ' so longer names do not fit the column as described.
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set before the provider registration, so it is already visible to the
            ' Schema property once this method returns.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosFCT", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh query over this table, triggering the schema build through Schema if it has
    ''' not happened yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"


    ''' <summary>
    ''' Id is read with a non-nullable type, unlike the other numeric columns, since the key column
    ''' is declared non-nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
  
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            ' A NULL column reads back as 0, so callers cannot tell NULL from a stored 0 through
            ' this getter. IDVencimentoHasValue gives the real state. XML serialization uses this
            ' getter too, so NULL is written out as 0.
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Kept out of XML so only the column value itself is serialized as an attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            ' True when the stored value is not NULL, even when that value is 0.
            If GetColumnValue(Of Integer?)(Columns.IDVencimento) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            ' Setting False clears the column to NULL. Setting True fills in 0 only when the
            ' column is NULL, so an existing value is kept.
            If value = False Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.IDVencimento, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario() As Integer
        Get
            ' Same NULL-to-0 mapping as IDVencimento; use IDFuncionarioHasValue to tell a missing
            ' value from 0.
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property IDFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.IDFuncionario) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If value = False Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.IDFuncionario, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            ' A NULL year reads back as 0 rather than raising an error.
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoCivil) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If value = False Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.AnoCivil, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' A NULL month reads back as 0; the code sets no range on the month value.
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Mes) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Mes)
            If value = False Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value = True And obj Is Nothing Then
                ' Turning MesHasValue on for a NULL month stores 0.
                SetColumnValue(Columns.Mes, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("ValorFunc")> _
    Public Property ValorFunc() As Double
        Get
            ' A NULL amount reads back as 0.0, the same as a real zero amount; ValorFuncHasValue
            ' distinguishes the two.
            Dim obj As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorFunc)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFunc, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorFuncHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.ValorFunc) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorFunc)
            If value = False Then
                SetColumnValue(Columns.ValorFunc, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.ValorFunc, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("ValorEntidade")> _
    Public Property ValorEntidade() As Double
        Get
            ' Same NULL-to-0 mapping as ValorFunc, applied to the second amount column.
            Dim obj As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorEntidade)
            If Not obj.HasValue Then
                Return 0
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorEntidade, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorEntidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.ValorEntidade) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorEntidade)
            If value = False Then
                SetColumnValue(Columns.ValorEntidade, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.ValorEntidade, 0) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL date reads back as 1 January 1900 rather than DateTime.MinValue. Code that
            ' tests for "no date" through this getter must compare against that value, or use
            ' CreatedOnHasValue.
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not obj.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And obj Is Nothing Then
                ' Turning CreatedOnHasValue on for a NULL date stores the same 1900-01-01 value
                ' the getter reports for NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1)) 'set some default value
            End If
        End Set
    End Property
 
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Strings need no HasValue companion: a NULL column comes back as Nothing and can be
            ' set back with Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
  
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1900-01-01 substitute for NULL as CreatedOn.
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not obj.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1)) 'set some default value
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
    Public Property DeletedOn() As DateTime
        Get
            ' Same 1900-01-01 substitute for NULL; DeletedOnHasValue reports whether a deletion
            ' date is really stored.
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not obj.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return obj.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim obj As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value = True And obj Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1)) 'set some default value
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
  

#End Region


 

#Region "ForeignKey Properties"


#End Region


 

#Region "Shared Methods"

    ''' <summary>
    ''' Creates and saves a new row in one call. Every parameter is a non-nullable value or a
    ''' string, so this path always writes a value into each numeric and date column, never NULL.
    ''' Passing 0 or 1900-01-01 stores those values literally.
    ''' </summary>
    Public Shared Sub Insert(varIDVencimento as Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varValorFunc As Double, varValorEntidade As Double, varCreatedOn As DateTime, _
varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
                ' The default constructor marks the record new, so Save below performs an insert
                ' and the database assigns ID.
                Dim item As New DescontosFCT()

        item.IDVencimento = varIDVencimento
        item.IDFuncionario = varIDFuncionario
        item.AnoCivil = varAnoCivil
        item.Mes = varMes
        item.ValorFunc = varValorFunc
        item.ValorEntidade = varValorEntidade
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

	' The name passed to Save comes from the web request's user when a request context exists,
	' otherwise from the current thread's principal. Outside a web request that principal must
	' carry an identity, or reading its name fails.
	If System.Web.HttpContext.Current IsNot Nothing Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
	''' <summary>
	''' Saves over an existing row identified by varId without loading it first. Every column is
	''' assigned from the arguments, so the row ends up holding exactly these values, not a mix with
	''' what was stored.
	''' </summary>
	Public Shared Sub Update(varId as Integer, varIDVencimento as Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varValorFunc As Double, varValorEntidade As Double, _
varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
                ' The record starts as new from the default constructor, so the defaults it
                ' applies are overwritten by the assignments below.
                Dim item As New DescontosFCT()

        ' The key must name an existing row; Update sets it explicitly, unlike Insert, where the
        ' database generates it.
        item.Id = varId
        item.IDVencimento = varIDVencimento
        item.IDFuncionario = varIDFuncionario
        item.AnoCivil = varAnoCivil
        item.Mes = varMes
        item.ValorFunc = varValorFunc
        item.ValorEntidade = varValorEntidade
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Clearing IsNew after the assignments makes Save treat the record as an existing row
        ' keyed by Id, so it updates instead of inserting.
        item.IsNew = False
	If System.Web.HttpContext.Current IsNot Nothing Then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column property returns a column by its position in the schema, so these indexes
    ''' must follow the order of the Columns.Add calls in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Position 0 is the ID column, the first one added.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            ' Position 1 is IDVencimento, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFuncColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ValorEntidadeColumn() As TableSchema.TableColumn
        Get
            ' Position 6 is ValorEntidade, added just before CreatedOn.
            Return Schema.Columns(6)
        End Get
    End Property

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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Position 12 is DeletedBy, the last of the thirteen columns added.
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings, used as keys by every property getter and setter
    ''' above and by LoadByParam callers. The strings must match the ColumnName values set in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field meets
        ''' that rule; the names themselves are all shared.
        ''' </summary>
        Dim x as Integer
        ''' <summary>
        ''' These are shared fields, not constants, so assigning a new value at run time would
        ''' change the key every property uses for that column.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Mes As String = "Mes"
        Public Shared ValorFunc As String = "ValorFunc"
        Public Shared ValorEntidade As String = "ValorEntidade"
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
