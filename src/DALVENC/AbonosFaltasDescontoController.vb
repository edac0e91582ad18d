' Maps the dbo.AbonosFaltasDescontos table of the SubSonicProviderVencimentosP provider onto a
' SubSonic active record, and adds a list type that narrows rows it already holds. The record's
' schema is built once, stored in BaseSchema and registered with the provider. Every constructor
' builds that schema before it applies defaults or loads a row. Typed properties read and write
' through GetColumnValue and SetColumnValue using the names in the Columns structure, and each
' nullable column has a HasValue companion. The shared Insert and Update helpers build a record
' from plain arguments and save it under the current user's name.
Imports SubSonic
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Data
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
  ''' <summary>
  ''' List of AbonosFaltasDesconto records; Filter works only on the items already in the list,
  ''' using the where clauses stored on it.
  ''' </summary>
  <Serializable()> _
  Public Class AbonosFaltasDescontoCollection
        Inherits ActiveList(Of AbonosFaltasDesconto, AbonosFaltasDescontoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes every item that fails any Equals clause in wheres and returns this same list, not a
    ''' copy. Each clause's ColumnName is matched to a public instance property ignoring case, so
    ''' the clause column "ID" reaches the Id property. A clause with any other comparison is passed
    ''' over and never removes an item.
    ''' </summary>
    Public Function Filter() As AbonosFaltasDescontoCollection
      ' Walks from the last index down so that removing the current item does not shift the items
      ' still to be visited.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim o As AbonosFaltasDesconto = Me(i)
        For Each w As SubSonic.Where In Me.wheres
          Dim doRemove As Boolean = False
          Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
          If pi.CanRead Then
            Dim val As Object = pi.GetValue(o, Nothing)
            Select Case w.Comparison
              Case SubSonic.Comparison.Equals
                ' Object.Equals compares the boxed values, so the type must match as well as the
                ' value: an Integer 5 property against a Long 5 parameter counts as different, and
                ' the item is removed.
                If Not Object.Equals(val, w.ParameterValue) Then
                  doRemove = True
                End If
            End Select
          End If
          If doRemove Then
            Me.Remove(o)
            ' One failing clause is enough, and leaving the inner loop avoids a second Remove of
            ' the same item.
            Exit For
          End If
        Next
      Next
      Return Me
    End Function
  End Class

  <Serializable()> _
  Public Class AbonosFaltasDesconto
        Inherits SubSonic.ActiveRecord(Of AbonosFaltasDesconto)

#Region " Filter Methods for ActiveRecord Collection "
#End Region

#Region " Default Settings "
        ''' <summary>
        ''' Applies SubSonic's default column values; only the constructors that start from defaults
        ''' call it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

#End Region

#Region " .ctors and Default Settings "

  ''' <summary>
  ''' New unsaved record: the schema comes first, then the defaults, then MarkNew so that Save
  ''' inserts it.
  ''' </summary>
  Public Sub New()
    SetSQLProps()
    InitSetDefaults()
  MarkNew()
  End Sub

  ''' <summary>
  ''' Skips SetDefaults. With useDatabaseDefaults False the record starts with no defaults at all;
  ''' with True, ForceDefaults supplies them.
  ''' </summary>
  Public Sub New(ByVal useDatabaseDefaults As Boolean)
    SetSQLProps()
    If useDatabaseDefaults Then
      ForceDefaults()
    End If
    MarkNew()
  End Sub


  ''' <summary>
  ''' Loads the row whose ID equals keyID; defaults are applied before LoadByKey, and the record is
  ''' not marked new.
  ''' </summary>
  Public Sub New(ByVal keyID As Object)
    SetSQLProps()
    InitSetDefaults()
  LoadByKey(keyID)
  End Sub

  ''' <summary>
  ''' Loads by any column name and value, after the same schema and default setup as the key
  ''' constructor.
  ''' </summary>
  Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
    SetSQLProps()
    InitSetDefaults()
  LoadByParam(columnName,columnValue)
  End Sub

  ''' <summary>
  ''' Runs at the start of every constructor so the schema exists before any column is read or
  ''' written.
  ''' </summary>
  Protected Shared Sub SetSQLProps() 
    GetTableSchema()
  End Sub
#End Region

#Region " Schema and Query Accessor  "
    ''' <summary>
    ''' Builds the schema on first access while BaseSchema is still Nothing, so CreateQuery and the
    ''' typed column properties work before any record is constructed.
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
  ''' The body runs only while IsSchemaInitialized is false, so later constructor calls reuse one
  ''' schema.
  ''' </summary>
  Private Shared Sub GetTableSchema()           
    If Not IsSchemaInitialized Then        
    'Schema declaration
    Dim schema As TableSchema.Table = New TableSchema.Table("AbonosFaltasDescontos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
      ' The order of the Add calls below fixes the column positions 0 to 7 that the typed column
      ' properties read by index. Inserting or reordering a column shifts every one of them.
      schema.Columns = New TableSchema.TableColumnCollection
      schema.SchemaName = "dbo"
      Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarIDFalta.ColumnName = "IDFalta"
      colvarIDFalta.DataType = DbType.Int32
      colvarIDFalta.MaxLength = 0
      colvarIDFalta.AutoIncrement = false
      colvarIDFalta.IsNullable = true
      colvarIDFalta.IsPrimaryKey = false
      colvarIDFalta.IsForeignKey = false
      colvarIDFalta.IsReadOnly = false
      schema.Columns.Add(colvarIDFalta)
      
      Dim colvarRemunFixas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarRemunFixas.ColumnName = "RemunFixas"
      colvarRemunFixas.DataType = DbType.Boolean
      colvarRemunFixas.MaxLength = 0
      colvarRemunFixas.AutoIncrement = false
      colvarRemunFixas.IsNullable = true
      colvarRemunFixas.IsPrimaryKey = false
      colvarRemunFixas.IsForeignKey = false
      colvarRemunFixas.IsReadOnly = false
      schema.Columns.Add(colvarRemunFixas)
      
      Dim colvarSubRef As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarSubRef.ColumnName = "SubRef"
      colvarSubRef.DataType = DbType.Boolean
      colvarSubRef.MaxLength = 0
      colvarSubRef.AutoIncrement = false
      colvarSubRef.IsNullable = true
      colvarSubRef.IsPrimaryKey = false
      colvarSubRef.IsForeignKey = false
      colvarSubRef.IsReadOnly = false
      schema.Columns.Add(colvarSubRef)
      
      ' ID is the only primary key; it auto-increments and may not be null, which is why Insert
      ' never sets it.
      Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarId.ColumnName = "ID"
      colvarId.DataType = DbType.Int32
      colvarId.MaxLength = 0
      colvarId.AutoIncrement = true
      colvarId.IsNullable = false
      colvarId.IsPrimaryKey = true
      colvarId.IsForeignKey = false
      colvarId.IsReadOnly = false
      schema.Columns.Add(colvarId)
      
      Dim colvarCreatedON As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarCreatedON.ColumnName = "CreatedON"
      colvarCreatedON.DataType = DbType.DateTime
      colvarCreatedON.MaxLength = 0
      colvarCreatedON.AutoIncrement = false
      colvarCreatedON.IsNullable = true
      colvarCreatedON.IsPrimaryKey = false
      colvarCreatedON.IsForeignKey = false
      colvarCreatedON.IsReadOnly = false
      schema.Columns.Add(colvarCreatedON)
      
      ' Both user-name columns are ANSI strings of at most 100 characters.
      Dim colvarCreatedBY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarCreatedBY.ColumnName = "CreatedBY"
      colvarCreatedBY.DataType = DbType.AnsiString
      colvarCreatedBY.MaxLength = 100
      colvarCreatedBY.AutoIncrement = false
      colvarCreatedBY.IsNullable = true
      colvarCreatedBY.IsPrimaryKey = false
      colvarCreatedBY.IsForeignKey = false
      colvarCreatedBY.IsReadOnly = false
      schema.Columns.Add(colvarCreatedBY)
      
      Dim colvarModifiedON As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarModifiedON.ColumnName = "ModifiedON"
      colvarModifiedON.DataType = DbType.DateTime
      colvarModifiedON.MaxLength = 0
      colvarModifiedON.AutoIncrement = false
      colvarModifiedON.IsNullable = true
      colvarModifiedON.IsPrimaryKey = false
      colvarModifiedON.IsForeignKey = false
      colvarModifiedON.IsReadOnly = false
      schema.Columns.Add(colvarModifiedON)
      
      Dim colvarModifiedBY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
      colvarModifiedBY.ColumnName = "ModifiedBY"
      colvarModifiedBY.DataType = DbType.AnsiString
      colvarModifiedBY.MaxLength = 100
      colvarModifiedBY.AutoIncrement = false
      colvarModifiedBY.IsNullable = true
      colvarModifiedBY.IsPrimaryKey = false
      colvarModifiedBY.IsForeignKey = false
      colvarModifiedBY.IsReadOnly = false
      schema.Columns.Add(colvarModifiedBY)
      
      ' After BaseSchema is assigned, the Schema property stops rebuilding. AddSchema lets queries
      ' on this provider find the table by name.
      BaseSchema = schema
      'add this schema to the provider
      'so we can query it later
      DataService.Providers("SubSonicProviderVencimentosP").AddSchema("AbonosFaltasDescontos",schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' The query is built from Schema, so calling it also triggers schema setup if that has not run
    ''' yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
     Return New Query(Schema)
    End Function
#End Region

#Region "Table Specific Properties"


    <XmlAttribute("IDFalta")> _
    Public Property IDFalta As Integer
      Get
        ' A null column reads as Nothing, which converts to 0 for Integer, so a stored 0 and a
        ' null look the same here; IDFaltaHasValue tells them apart.
        Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFalta)
        If Not ret.HasValue Then Return Nothing
        Return ret.Value
      End Get
      Set(value As Integer)
        SetColumnValue(Columns.IDFalta, value)
      End Set
    End Property
        
     ''' <summary>
     ''' Reports whether IDFalta is non-null. Setting False stores null; setting True stores 0 only
     ''' when the column is null and keeps any existing value. For example, IDFalta 7 stays 7 after
     ''' setting True, but setting False and then True gives 0.
     ''' </summary>
     <XmlIgnore()> _
    Public Property IDFaltaHasValue() As Boolean
      Get
        Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFalta)
        If ret.HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
         Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFalta)
        If Not value Then
          SetColumnValue(Columns.IDFalta, Nothing)
        ElseIf value And Not ret.HasValue Then
          SetColumnValue(Columns.IDFalta, 0)
        End If
      End Set
    End Property
    
    <XmlAttribute("RemunFixas")> _
    Public Property RemunFixas As Boolean
      Get
        Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RemunFixas)
        ' Null reads as False, the same as a stored False; RemunFixasHasValue tells them apart.
        If Not ret.HasValue Then Return Nothing
        Return ret.Value
      End Get
      Set(value As Boolean)
        SetColumnValue(Columns.RemunFixas, value)
      End Set
    End Property
        
     ''' <summary>
     ''' False stores null; True stores False only when the column is currently null, and keeps an
     ''' existing True.
     ''' </summary>
     <XmlIgnore()> _
    Public Property RemunFixasHasValue() As Boolean
      Get
        Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RemunFixas)
        If ret.HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
         Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RemunFixas)
        If Not value Then
          SetColumnValue(Columns.RemunFixas, Nothing)
        ElseIf value And Not ret.HasValue Then
          SetColumnValue(Columns.RemunFixas, False)
        End If
      End Set
    End Property
    
    <XmlAttribute("SubRef")> _
    Public Property SubRef As Boolean
      Get
        Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubRef)
        ' Null reads as False, so use SubRefHasValue to tell a null from a stored False.
        If Not ret.HasValue Then Return Nothing
        Return ret.Value
      End Get
      Set(value As Boolean)
        SetColumnValue(Columns.SubRef, value)
      End Set
    End Property
        
     ''' <summary>
     ''' Same rule as RemunFixasHasValue, applied to SubRef.
     ''' </summary>
     <XmlIgnore()> _
    Public Property SubRefHasValue() As Boolean
      Get
        Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubRef)
        If ret.HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
         Dim ret As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubRef)
        If Not value Then
          SetColumnValue(Columns.SubRef, Nothing)
        ElseIf value And Not ret.HasValue Then
          SetColumnValue(Columns.SubRef, False)
        End If
      End Set
    End Property
    
    <XmlAttribute("Id")> _
    Public Property Id As Integer
      Get
        ' Read without Nullable because the schema declares ID as not nullable.
        Return GetColumnValue(Of Integer)(Columns.Id)
      End Get
      Set(value As Integer)
        SetColumnValue(Columns.Id, value)
      End Set
    End Property
    
    <XmlAttribute("CreatedON")> _
    Public Property CreatedON As DateTime
      Get
        Dim ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedON)
        ' A null creation time reads as a fixed sentinel DateTime instead of failing, so check
        ' CreatedONHasValue before trusting the value.
        If Not ret.HasValue Then Return New DateTime(1900, 1, 1)
        Return ret.Value
      End Get
      Set(value As DateTime)
        SetColumnValue(Columns.CreatedON, value)
      End Set
    End Property
        
     ''' <summary>
     ''' Setting True on a null column stores the same sentinel DateTime that the getter returns for
     ''' null; setting False stores null.
     ''' </summary>
     <XmlIgnore()> _
    Public Property CreatedONHasValue() As Boolean
      Get
        Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedON)
        If ret.HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
         Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedON)
        If Not value Then
          SetColumnValue(Columns.CreatedON, Nothing)
        ElseIf value And Not ret.HasValue Then
          SetColumnValue(Columns.CreatedON, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    
    <XmlAttribute("CreatedBY")> _
    Public Property CreatedBY As String
      Get
        Return GetColumnValue(Of String)(Columns.CreatedBY)
      End Get
      Set(value As String)
        SetColumnValue(Columns.CreatedBY, value)
      End Set
    End Property
    
    <XmlAttribute("ModifiedON")> _
    Public Property ModifiedON As DateTime
      Get
        Dim ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedON)
        ' Null reads as the same sentinel DateTime that CreatedON uses.
        If Not ret.HasValue Then Return New DateTime(1900, 1, 1)
        Return ret.Value
      End Get
      Set(value As DateTime)
        SetColumnValue(Columns.ModifiedON, value)
      End Set
    End Property
        
     ''' <summary>
     ''' Follows CreatedONHasValue: False stores null, and True fills only a null column with the
     ''' sentinel.
     ''' </summary>
     <XmlIgnore()> _
    Public Property ModifiedONHasValue() As Boolean
      Get
        Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedON)
        If ret.HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
         Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedON)
        If Not value Then
          SetColumnValue(Columns.ModifiedON, Nothing)
        ElseIf value And Not ret.HasValue Then
          SetColumnValue(Columns.ModifiedON, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    
    <XmlAttribute("ModifiedBY")> _
    Public Property ModifiedBY As String
      Get
        Return GetColumnValue(Of String)(Columns.ModifiedBY)
      End Get
      Set(value As String)
        SetColumnValue(Columns.ModifiedBY, value)
      End Set
    End Property
    
#End Region

#Region "ForeignKey Properties"

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Creates and saves a new row from the given values; Id stays unset so the database assigns
    ''' it. Save gets the web request user's name when an HttpContext exists, and the current thread
    ''' principal's name otherwise.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDFalta As Integer, ByVal varRemunFixas As Boolean, ByVal varSubRef As Boolean, ByVal varCreatedON As DateTime, ByVal varCreatedBY As String, ByVal varModifiedON As DateTime, ByVal varModifiedBY As String)
      Dim item As AbonosFaltasDesconto = New AbonosFaltasDesconto()
      item.IDFalta = varIDFalta
      item.RemunFixas = varRemunFixas
      item.SubRef = varSubRef
      item.CreatedON = varCreatedON
      item.CreatedBY = varCreatedBY
      item.ModifiedON = varModifiedON
      item.ModifiedBY = varModifiedBY
      If Not System.Web.HttpContext.Current Is Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row identified by varId without loading it first. Each argument
    ''' replaces the stored value, including CreatedON and CreatedBY.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDFalta As Integer, ByVal varRemunFixas As Boolean, ByVal varSubRef As Boolean, ByVal varId As Integer, ByVal varCreatedON As DateTime, ByVal varCreatedBY As String, ByVal varModifiedON As DateTime, ByVal varModifiedBY As String)
      Dim item As AbonosFaltasDesconto = New AbonosFaltasDesconto()
      item.IDFalta = varIDFalta
      item.RemunFixas = varRemunFixas
      item.SubRef = varSubRef
      item.Id = varId
      item.CreatedON = varCreatedON
      item.CreatedBY = varCreatedBY
      item.ModifiedON = varModifiedON
      item.ModifiedBY = varModifiedBY
      ' Marking the record as not new makes Save update the row with this Id instead of inserting
      ' a new row.
      item.IsNew = False
      If Not System.Web.HttpContext.Current Is Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Position 0 in the order GetTableSchema adds its columns. Each accessor below reads a fixed
    ''' index, so these must change together with that method.
    ''' </summary>
    Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property

    Public Shared ReadOnly Property RemunFixasColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property

    Public Shared ReadOnly Property SubRefColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
      Get
        ' Index 3 is the ID primary key column.
        Return Schema.Columns(3)
      End Get
    End Property

    Public Shared ReadOnly Property CreatedONColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property

    Public Shared ReadOnly Property CreatedBYColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property

    Public Shared ReadOnly Property ModifiedONColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property

    Public Shared ReadOnly Property ModifiedBYColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property

#End Region

#Region "Columns Struct"
  ''' <summary>
  ''' Column names passed to GetColumnValue and SetColumnValue. Each must match a ColumnName in
  ''' GetTableSchema, as Id does with "ID".
  ''' </summary>
  Public Structure Columns
  Dim x as Integer    
    Public Shared IDFalta As String = "IDFalta"
    Public Shared RemunFixas As String = "RemunFixas"
    Public Shared SubRef As String = "SubRef"
    Public Shared Id As String = "ID"
    Public Shared CreatedON As String = "CreatedON"
    Public Shared CreatedBY As String = "CreatedBY"
    Public Shared ModifiedON As String = "ModifiedON"
    Public Shared ModifiedBY As String = "ModifiedBY"
  End Structure
#End Region
  End Class
End Namespace
