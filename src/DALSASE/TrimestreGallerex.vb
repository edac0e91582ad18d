' Pairs an in-memory filterable collection of Trimestre records with the ActiveRecord class for
' the dbo.D_Trimestre table. TrimestreCollection.Filter walks the loaded items and removes each
' one that fails any Equals condition in the collection's wheres. It finds the value to test by
' reflection on the item's public properties. Trimestre builds its schema once in shared state,
' registers it with the SubSonicProviderGallerex provider, and reads and writes each column by the
' names in its Columns structure. The column named Trimestre is exposed as the property
' TrimestreX, a name that Filter also resolves.
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

''' <summary>
''' Strongly-typed collection for the Trimestre class.
''' </summary>
<Serializable()> _
Public Class TrimestreCollection
    Inherits ActiveList(Of Trimestre, TrimestreCollection)
    Public Sub New()
    End Sub

  ''' <summary>
  ''' Removes failing items in place and returns the same collection, not a copy. Only
  ''' Comparison.Equals is tested, so any other comparison keeps the item. Example: one condition
  ''' Trimestre = 2 over items holding 1, 2 and 3 removes the items holding 1 and 3. Object.Equals
  ''' needs matching types, so a boxed Long 2 would not equal an Integer property holding 2.
  ''' </summary>
  Public Function Filter() As TrimestreCollection
    ' Walking from the last index down means removing an item never shifts the positions still to
    ' be visited.
    For i As Integer = Me.Count - 1 To 0 Step -1
      Dim item As Trimestre = Me(i)
      ' Every condition must hold, and the first failing one removes the item.
      For Each wh As Where In wheres
        Dim removeItem As Boolean = False
        ' The condition's ColumnName is looked up as a property name, e.g. "TrimestreX", and the
        ' database name "Trimestre" finds it through the X suffix below.
        Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If pi Is Nothing Then pi = item.GetType().GetProperty(wh.ColumnName & "X", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If pi.CanRead Then
          ' The value is read through the property, so nulls arrive already replaced. A null
          ' Trimestre compares as 0, and a null CreatedOn compares as 1900-01-01.
          Dim value As Object = pi.GetValue(item, Nothing)
          Select Case wh.Comparison

            Case Comparison.Equals
              If Not Object.Equals(value, wh.ParameterValue) Then
                removeItem = True
              End If
          End Select
        End If
        If removeItem Then
          Me.Remove(item)
          ' Leaving the conditions loop once the item is gone stops it from being removed or
          ' tested again.
          Exit For
        End If
      Next
    Next
    ' Returns Me, so a call can be chained onto the filtered collection.
    Return Me
  End Function


End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_Trimestre table.
''' </summary>
<Serializable()> _
Public Class Trimestre
    Inherits ActiveRecord(Of Trimestre)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an empty record for insertion: the schema first, then the values from SetDefaults,
    ''' then MarkNew, so a later Save treats the record as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' SetDefaults is never called here. Defaults come only from ForceDefaults, and only when
    ''' useDatabaseDefaults is True.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by PK_Trimestre. Defaults are applied before LoadByKey, so the load
    ''' runs last.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, so the quarter column is "Trimestre"
    ''' (Columns.TrimestreX) and not the property name TrimestreX.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and from Schema. The guard in GetTableSchema turns
    ''' every call after the first into a no-op.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily, so CreateQuery and the column accessors work before any instance
    ''' has been created.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard keeps the schema build and the provider registration to a single run.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableDef As TableSchema.Table = New TableSchema.Table("D_Trimestre", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Columns are added below in a fixed order, and the column accessor properties read
            ' them by position 0 to 6, so that order must not change on its own.
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"
            'Columns

            Dim colvarPkTrimestre As New TableSchema.TableColumn(tableDef)
            ' Identity primary key and the only non-nullable column; Insert leaves it unset, while
            ' Update must supply it.
            colvarPkTrimestre.ColumnName = "PK_Trimestre"
            colvarPkTrimestre.DataType = DbType.Int32
            colvarPkTrimestre.MaxLength = 0
            colvarPkTrimestre.AutoIncrement = true
            colvarPkTrimestre.IsNullable = false
            colvarPkTrimestre.IsPrimaryKey = true
            colvarPkTrimestre.IsForeignKey = false
            colvarPkTrimestre.IsReadOnly = false
            tableDef.Columns.Add(colvarPkTrimestre)

            Dim colvarTrimestre As New TableSchema.TableColumn(tableDef)
            ' The quarter number is a nullable Int32, which is why TrimestreX has a HasValue
            ' companion.
            colvarTrimestre.ColumnName = "Trimestre"
            colvarTrimestre.DataType = DbType.Int32
            colvarTrimestre.MaxLength = 0
            colvarTrimestre.AutoIncrement = false
            colvarTrimestre.IsNullable = true
            colvarTrimestre.IsPrimaryKey = false
            colvarTrimestre.IsForeignKey = false
            colvarTrimestre.IsReadOnly = false
            tableDef.Columns.Add(colvarTrimestre)

            Dim colvarDescricao As New TableSchema.TableColumn(tableDef)
            ' Descricao, CreatedBy and ModifiedBy are non-Unicode strings of at most 50
            ' characters.
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = false
            colvarDescricao.IsNullable = true
            colvarDescricao.IsPrimaryKey = false
            colvarDescricao.IsForeignKey = false
            colvarDescricao.IsReadOnly = false
            tableDef.Columns.Add(colvarDescricao)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tableDef)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            tableDef.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tableDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            tableDef.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tableDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            tableDef.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tableDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            tableDef.Columns.Add(colvarModifiedBy)

            ' From this point Schema returns this definition, and registering it with the provider
            ' lets later queries find the table.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("D_Trimestre", tableDef)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new Query over D_Trimestre, building the schema first if it does not exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_Trimestre")> _
    Public Property Pk_Trimestre() As Integer
        Get
            ' Read as a plain Integer because the key column is non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_Trimestre)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Trimestre, value)
        End Set
    End Property

    ''' <summary>
    ''' The property is named TrimestreX, but it reads and writes the database column "Trimestre"
    ''' through Columns.TrimestreX.
    ''' </summary>
    <XmlAttribute("TrimestreX")> _
    Public Property TrimestreX() As Integer
        Get
            ' A null quarter reads as 0, the same as a stored 0; TrimestreXHasValue tells them
            ' apart.
            Dim current As Int32? = GetColumnValue(Of Int32?)(Columns.TrimestreX)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TrimestreX, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property TrimestreXHasValue() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.TrimestreX) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True on a null column stores 0; True over an existing value, such
            ' as 3, leaves it unchanged.
            Dim current As Int32? = GetColumnValue(Of Int32?)(Columns.TrimestreX)
            If Not value Then
                SetColumnValue(Columns.TrimestreX, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.TrimestreX, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null CreatedOn reads as 1 January 1900, so that date and a null look the same;
            ' CreatedOnHasValue tells them apart.
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' True on a null column stores 1900-01-01, the date the getter already showed, so
                ' only the flag changes.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Same rule as CreatedOn: a null reads as 1 January 1900.
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' True on a null column stores 1900-01-01; False stores null.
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

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Many To Many Helpers"



#End Region

#Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varTrimestreX As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' New() marks the record as new, so Save inserts it, and the identity key stays unset.
        ' Because the arguments are not nullable, the quarter and both dates are always saved as
        ' values, never null.
        Dim item As Trimestre = New Trimestre()

        item.TrimestreX = varTrimestreX

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Outside ASP.NET there is no current request, so the user name comes from the thread's
        ' principal instead.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Trimestre As Integer, ByVal varTrimestreX As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Nothing is loaded first, so every column value comes from the arguments, and
        ' Pk_Trimestre selects the row.
        Dim item As Trimestre = New Trimestre()

        item.Pk_Trimestre = varPk_Trimestre

        item.TrimestreX = varTrimestreX

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Marking the record as not new after filling it makes Save treat it as an existing row.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Positions 0 to 6 follow the order in which GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TrimestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TrimestreXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member; this field meets that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Trimestre As String = "PK_Trimestre"
        ''' <summary>
        ''' The only entry whose field name differs from its column name: TrimestreX maps to
        ''' "Trimestre".
        ''' </summary>
        Public Shared TrimestreX As String = "Trimestre"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
