' Maps the dbo ConfigServidor table through SubSonic. ConfigServidor is an active record over four
' columns (AnoLectivo, UsaCores, TipoGestorUtil, ID), and ConfigServidorCollection holds such
' records and can narrow them in memory. Every constructor and the Schema property go through
' SetSQLProps. It builds the table schema once, stores it in BaseSchema and registers it with the
' SubSonicProviderVencimentosP provider, so the schema exists before any column is touched. Typed
' properties read and write by column name through the Columns structure, while the typed column
' accessors index Schema.Columns by position. Insert and Update build a fresh record and save it
' under the current user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

''' <summary>
''' Strongly-typed collection for the ConfigServidor class.
''' </summary>
<Serializable()> _
Public Class ConfigServidorCollection
    Inherits ActiveList(Of ConfigServidor, ConfigServidorCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>ConfigServidorCollection</returns>
    Public Function Filter() As ConfigServidorCollection
        ' The loop runs backward so removing the current item does not shift items still to be
        ' visited; with three items, removing index 2 leaves indexes 0 and 1 where they were.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfigServidor = Me(i)
            For Each w As Where In wheres
                Dim removeItem As Boolean = False
                ' The property is matched to the criterion's column name ignoring case, so a
                ' criterion on "ID" finds the Id property.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim compareTo As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons are evaluated; any other comparison leaves
                    ' removeItem False, so that criterion keeps the item.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values including their type, so a Short
                            ' column holding 5 does not equal an Integer parameter 5, and the item
                            ' is removed.
                            If Not Object.Equals(compareTo, w.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Criteria combine as AND: the first failing criterion removes the item and
                    ' skips the rest for it.
                    Exit For
                End If
            Next
        Next
        ' The same instance is returned, already changed in place.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the ConfigServidor table.
''' </summary>
<Serializable()> _
Public Class ConfigServidor
    Inherits ActiveRecord(Of ConfigServidor)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Applies defaults through SetDefaults and marks the record new, so Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults applies the defaults; when False, no
    ''' defaults are applied at all.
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
    ''' Loads the row whose primary key matches keyID; the record is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column/value match instead of the key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor  "
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazily builds the schema on first access, so shared accessors work before any
            ' instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard builds and registers the schema only once per provider setup.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("ConfigServidor", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int16
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoLectivo)

            Dim colvarUsaCores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarUsaCores.ColumnName = "UsaCores"
            colvarUsaCores.DataType = DbType.[Boolean]
            colvarUsaCores.MaxLength = 0
            colvarUsaCores.AutoIncrement = False
            colvarUsaCores.IsNullable = False
            colvarUsaCores.IsPrimaryKey = False
            colvarUsaCores.IsForeignKey = False
            colvarUsaCores.IsReadOnly = False

            schemaTable.Columns.Add(colvarUsaCores)

            Dim colvarTipoGestorUtil As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoGestorUtil.ColumnName = "TipoGestorUtil"
            colvarTipoGestorUtil.DataType = DbType.Int16
            colvarTipoGestorUtil.MaxLength = 0
            colvarTipoGestorUtil.AutoIncrement = False
            colvarTipoGestorUtil.IsNullable = True
            colvarTipoGestorUtil.IsPrimaryKey = False
            colvarTipoGestorUtil.IsForeignKey = False
            colvarTipoGestorUtil.IsReadOnly = False

            schemaTable.Columns.Add(colvarTipoGestorUtil)

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the auto-increment primary key, so Insert leaves it to the database.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schemaTable.Columns.Add(colvarId)

            ' BaseSchema is set before registering with the provider, so Schema returns this table
            ' from now on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ConfigServidor", schemaTable)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo As Short
        Get
            ' A null column gives Nothing, which converts to 0 for a Short, so null and 0 read the
            ' same; AnoLectivoHasValue tells them apart.
            Dim varTemp As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo)
            If Not varTemp Is Nothing Then
                Return varTemp
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo) IsNot Nothing) Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null; setting True stores 0 only when the column is null, so an
            ' existing value such as 5 stays 5.
            Dim varTemp As Nullable(Of Short) = Nothing
            varTemp = GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo)

            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And varTemp Is Nothing Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("UsaCores")> _
    Public Property UsaCores As Boolean
        Get
            ' UsaCores is declared not nullable, so it is read directly as a Boolean.
            Return GetColumnValue(Of Boolean)(Columns.UsaCores)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.UsaCores, value)
        End Set
    End Property

    <XmlAttribute("TipoGestorUtil")> _
    Public Property TipoGestorUtil As Short
        Get
            ' As with AnoLectivo, a null TipoGestorUtil reads as 0; check TipoGestorUtilHasValue
            ' to tell them apart.
            Dim varTemp As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.TipoGestorUtil)
            If Not varTemp Is Nothing Then
                Return varTemp
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.TipoGestorUtil, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoGestorUtilHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Short))(Columns.TipoGestorUtil) IsNot Nothing) Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True writes 0 only if the column is currently null, keeping any
            ' existing value.
            Dim varTemp As Nullable(Of Short) = Nothing
            varTemp = GetColumnValue(Of Nullable(Of Short))(Columns.TipoGestorUtil)

            If Not value Then
                SetColumnValue(Columns.TipoGestorUtil, Nothing)
            ElseIf value And varTemp Is Nothing Then
                SetColumnValue(Columns.TipoGestorUtil, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Id")> _
    Public Property Id As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

#End Region

#Region "Insert and Update"

    ''' <summary>
    ''' Both Short parameters are always stored as values, so this never inserts null into the
    ''' nullable columns.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAnoLectivo As Short, varUsaCores As Boolean, varTipoGestorUtil As Short)
        Dim item As New ConfigServidor()
        item.AnoLectivo = varAnoLectivo
        item.UsaCores = varUsaCores
        item.TipoGestorUtil = varTipoGestorUtil
        ' Saves under the web user's name when running in a request, otherwise under the thread
        ' principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared Sub Update(ByVal varAnoLectivo As Short, varUsaCores As Boolean, varTipoGestorUtil As Short, varId As Integer)
        Dim item As New ConfigServidor()
        item.AnoLectivo = varAnoLectivo
        item.UsaCores = varUsaCores
        item.TipoGestorUtil = varTipoGestorUtil
        item.Id = varId
        ' Clearing IsNew makes Save update the row with varId instead of inserting; all three data
        ' columns are overwritten.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 depends on the column order in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property UsaCoresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoGestorUtilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' Column names used by the typed properties; Id maps to the database name "ID".
        ''' </summary>
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared UsaCores As String = "UsaCores"
        Public Shared TipoGestorUtil As String = "TipoGestorUtil"
        Public Shared Id As String = "ID"

        Dim x As Integer
    End Structure
#End Region


End Class
End Namespace
