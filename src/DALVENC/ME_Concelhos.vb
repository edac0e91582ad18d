' Wraps the ME_Concelhos table, which holds an ID key and three nullable text columns of up to 255
' characters, in a SubSonic record class and a typed list. Unlike an auto-numbered table, this one
' needs the caller to supply the ID, so both Insert and Update take it as an argument. The schema
' is described in code and registered with the provider once, on the first constructor call or
' Schema access. After that, the property accessors, queries, loads and saves all depend on it.
' Filter works on items already in memory and removes those that fail its equality conditions.
Imports System
Imports SubSonic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Me_Concelho class.
''' </summary>
<Serializable()> _
Public Class Me_ConcelhoCollection
    Inherits ActiveList(Of Me_Concelho, Me_ConcelhoCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Removes from this list every item that fails any stored equality condition and returns the
    ''' same list rather than a copy. Conditions with other comparisons are ignored.
    ''' </summary>
    Public Function Filter() As Me_ConcelhoCollection
        ' Counting down keeps the indexes of the items not yet visited valid after a removal.
        ' Counting up would skip the item that slides into the removed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_Concelho = Me(i)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' The condition's column name must match a property of this class, ignoring
                ' case.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' A condition whose column name matches no property leaves pi as Nothing, and this
                ' line then throws.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Values are compared with Object.Equals, so the stored condition
                            ' value must have the property's exact type. For example, an Integer
                            ' ID of 12 does not equal a Long 12.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item has been removed, its remaining conditions are not checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_Concelhos table.
''' </summary>
<Serializable()> _
Public Class Me_Concelho
    Inherits ActiveRecord(Of Me_Concelho)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' The schema is ensured first, then the defaults are set, and MarkNew makes the first Save an
    ''' insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing True fills in the database-side defaults through ForceDefaults. Passing False leaves
    ''' the columns without any defaults, since SetDefaults is not called here.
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
    ''' The record is filled from the row with this key and is not marked new, so a later Save
    ''' updates that row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Fills the record from the row where the named column holds the given value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema on demand when BaseSchema has not been set yet, so static callers never
    ''' see Nothing.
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
        ' Building is skipped once the schema is initialized, so the provider registration below
        ' runs only once for this table.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_Concelhos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the primary key but is not auto-numbered, so a new row needs its ID supplied
            ' by the caller, as Insert does.
            colvarId.AutoIncrement = false
            colvarId.IsNullable = false
            colvarId.IsPrimaryKey = true
            colvarId.IsForeignKey = false
            colvarId.IsReadOnly = false

            schema.Columns.Add(colvarId)

            Dim colvarCodConc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodConc.ColumnName = "CodConc"
            colvarCodConc.DataType = DbType.AnsiString
            colvarCodConc.MaxLength = 255
            colvarCodConc.AutoIncrement = false
            colvarCodConc.IsNullable = true
            colvarCodConc.IsPrimaryKey = false
            colvarCodConc.IsForeignKey = false
            colvarCodConc.IsReadOnly = false

            schema.Columns.Add(colvarCodConc)

            Dim colvarConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarConcelho.ColumnName = "Concelho"
            colvarConcelho.DataType = DbType.AnsiString
            colvarConcelho.MaxLength = 255
            colvarConcelho.AutoIncrement = false
            colvarConcelho.IsNullable = true
            colvarConcelho.IsPrimaryKey = false
            colvarConcelho.IsForeignKey = false
            colvarConcelho.IsReadOnly = false

            schema.Columns.Add(colvarConcelho)

            Dim colvarConcelhoAscii As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarConcelhoAscii.ColumnName = "ConcelhoAscii"
            colvarConcelhoAscii.DataType = DbType.AnsiString
            colvarConcelhoAscii.MaxLength = 255
            colvarConcelhoAscii.AutoIncrement = false
            colvarConcelhoAscii.IsNullable = true
            colvarConcelhoAscii.IsPrimaryKey = false
            colvarConcelhoAscii.IsForeignKey = false
            colvarConcelhoAscii.IsReadOnly = false

            schema.Columns.Add(colvarConcelhoAscii)

            ' Storing the schema in BaseSchema lets the Schema property return it later.
            ' Registering it under the table name lets the provider resolve the table for queries.
            BaseSchema = schema
            ' Add this schema to the provider.
            ' So we can query it later.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_Concelhos", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Going through Schema means the table definition exists before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region


#Region "Properties"

    ''' <summary>
    ''' Exposed to XML serialization as an attribute named Id; the value is read from and written to
    ''' the ID column.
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

    <XmlAttribute("CodConc")> _
    Public Property CodConc() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodConc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodConc, value)
        End Set
    End Property

    <XmlAttribute("Concelho")> _
    Public Property Concelho() As String
        Get
            Return GetColumnValue(Of String)(Columns.Concelho)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Concelho, value)
        End Set
    End Property

    <XmlAttribute("ConcelhoAscii")> _
    Public Property ConcelhoAscii() As String
        Get
            Return GetColumnValue(Of String)(Columns.ConcelhoAscii)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ConcelhoAscii, value)
        End Set
    End Property


#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varId As Integer, ByVal varCodConc As String, ByVal varConcelho As String, ByVal varConcelhoAscii As String)
        ' A new record is marked new, so Save inserts. The caller's ID is stored as given because
        ' the column is not auto-numbered.
        Dim item As New Me_Concelho()

        item.Id = varId

        item.CodConc = varCodConc

        item.Concelho = varConcelho

        item.ConcelhoAscii = varConcelhoAscii

        ' The name passed to Save is the web user's name during a request and the current thread
        ' principal's name otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, ByVal varCodConc As String, ByVal varConcelho As String, ByVal varConcelhoAscii As String)
        Dim item As New Me_Concelho()

        item.Id = varId

        item.CodConc = varCodConc

        item.Concelho = varConcelho

        item.ConcelhoAscii = varConcelhoAscii

        ' With IsNew cleared, Save updates the existing row with the given ID instead of inserting
        ' a new one.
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
    ''' These index lookups follow the order of the Add calls in GetTableSchema: ID at 0, CodConc at
    ''' 1, Concelho at 2 and ConcelhoAscii at 3.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodConcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ConcelhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ConcelhoAsciiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' The unused field is needed because a Visual Basic structure must have at least one
        ''' instance member besides its shared fields.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared CodConc As String = "CodConc"
        Public Shared Concelho As String = "Concelho"
        Public Shared ConcelhoAscii As String = "ConcelhoAscii"
    End Structure

#End Region

End Class
End Namespace
