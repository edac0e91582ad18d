' Maps the ME_AutonomiaPedagogica table onto a SubSonic record class and a matching list class.
' The table has an auto-numbered ID and two nullable text columns of up to 50 characters. Every
' constructor and static accessor first builds the table schema once and registers it with the
' provider, so queries, loads and saves can find the table by name. Properties read and write
' column values by the names in the Columns structure, and the static Insert and Update helpers
' fill a new record and save it under the current user's name.
Imports System
Imports SubSonic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Me_AutonomiaPedagogica class.
''' </summary>
<Serializable()> _
Partial Public Class Me_AutonomiaPedagogicaCollection
    Inherits ActiveList(Of Me_AutonomiaPedagogica, Me_AutonomiaPedagogicaCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Keeps only the items that pass every stored condition and removes the rest from this same
    ''' list, which it then returns, so the caller's list is changed in place. Only equality
    ''' conditions can remove an item; a condition with any other comparison never does.
    ''' </summary>
    Public Function Filter() As Me_AutonomiaPedagogicaCollection
        ' Walking from the last index down means a removal never shifts an item that has not yet
        ' been checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_AutonomiaPedagogica = Me(i)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' The property is looked up by the condition's column name, so that name must
                ' match a property of this class, ignoring case.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' When no property matches, pi is Nothing and reading CanRead throws, so every
                ' condition must name an existing property.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed type as well as the value, so an
                            ' Integer 5 property tested against a Long 5 parameter counts as
                            ' unequal and the item is dropped.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Leaving the condition loop at once stops a second failing condition from
                    ' removing the same item again.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_AutonomiaPedagogica table.
''' </summary>
<Serializable()> _
Public Class Me_AutonomiaPedagogica
    Inherits ActiveRecord(Of Me_AutonomiaPedagogica)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' The schema is built before the defaults are applied, and MarkNew makes the first Save insert
    ''' a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' The ordinary defaults are skipped here: True asks ForceDefaults for the database-side
    ''' defaults, and False applies no defaults at all.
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
    ''' Loads an existing row by its primary key; MarkNew is not called, because the record stands
    ''' for a stored row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals the given value, passing the column name through
    ''' unchanged.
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
    ''' Builds the schema lazily on first access, so CreateQuery and the column accessors work
    ''' before any record exists.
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
        ' This guard keeps the repeated calls from every constructor cheap, because the schema is
        ' built and registered only once for this type.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_AutonomiaPedagogica", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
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

            Dim colvarCodAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodAutonomia.ColumnName = "CodAutonomia"
            colvarCodAutonomia.DataType = DbType.AnsiString
            colvarCodAutonomia.MaxLength = 50
            colvarCodAutonomia.AutoIncrement = false
            colvarCodAutonomia.IsNullable = true
            colvarCodAutonomia.IsPrimaryKey = false
            colvarCodAutonomia.IsForeignKey = false
            colvarCodAutonomia.IsReadOnly = false

            schema.Columns.Add(colvarCodAutonomia)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = false
            colvarDescricao.IsNullable = true
            colvarDescricao.IsPrimaryKey = false
            colvarDescricao.IsForeignKey = false
            colvarDescricao.IsReadOnly = false

            schema.Columns.Add(colvarDescricao)

            BaseSchema = schema
            ' Add this schema to the provider.
            ' So we can query it later.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_AutonomiaPedagogica", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Reading Schema here forces the schema to be set up, so a query can be built without
    ''' constructing a record.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region


#Region "Properties"

    ''' <summary>
    ''' Serialized as an XML attribute; the value is stored in the record's column named by
    ''' Columns.Id, with no backing field.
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

    <XmlAttribute("CodAutonomia")> _
    Public Property CodAutonomia() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodAutonomia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodAutonomia, value)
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


#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodAutonomia As String, ByVal varDescricao As String)
        ' ID is auto-numbered and is never set here. The new record is marked new, so Save inserts
        ' a row and the database supplies the key.
        Dim item As New Me_AutonomiaPedagogica()

        item.CodAutonomia = varCodAutonomia

        item.Descricao = varDescricao

        ' Inside a web request, the logged-in user's name goes to Save; outside one, the thread
        ' principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, ByVal varCodAutonomia As String, ByVal varDescricao As String)
        Dim item As New Me_AutonomiaPedagogica()

        item.Id = varId

        item.CodAutonomia = varCodAutonomia

        item.Descricao = varDescricao

        ' Clearing IsNew makes Save update the row with the ID set above instead of inserting a
        ' new row.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Index 0 relies on ID being added first in GetTableSchema. Reordering the Add calls
            ' would make these accessors return the wrong columns.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodAutonomiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field lets
        ''' the structure otherwise hold only shared column-name constants.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared CodAutonomia As String = "CodAutonomia"
        Public Shared Descricao As String = "Descricao"
    End Structure

#End Region

End Class
End Namespace
