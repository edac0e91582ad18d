' Maps the dbo.FolhasVencimentos table onto SubSonic active-record types. The table has an
' auto-increment integer ID and nullable integer columns Ano and Mes. FolhasVencimento builds the
' table schema once, registers it with the SubSonicProviderVencimentosP provider, and reads and
' writes its columns by the names held in its Columns structure. FolhasVencimentoCollection is the
' matching list type, and its Filter trims rows that are already loaded, in memory, against its
' Where conditions. The static Insert and Update helpers build a record, fill it and save it under
' the current web user's name, or under the thread principal's name outside a web request.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic

Imports System.Web

#End Region

Namespace LorroTix.DALVENC
#Region "FolhasVencimentoCollection"
''' <summary>
''' List of FolhasVencimento records; the ActiveList base supplies loading and the wheres list that
''' Filter reads.
''' </summary>
<Serializable()> _
    Public Class FolhasVencimentoCollection
        Inherits ActiveList(Of FolhasVencimento, FolhasVencimentoCollection)

#Region "Constructs & clean up"
        Public Sub New()
        End Sub
#End Region

#Region "Public Only Methods"
        ''' <summary>
        ''' Removes, in place, each item that fails an Equals condition in wheres, and returns the
        ''' same list. A condition's ColumnName is matched to a public instance property ignoring
        ''' case, so "ano" finds Ano. Object.Equals also compares types, so a Long 2020 parameter
        ''' does not equal an Integer Ano of 2020. Example: with Ano = 2020 and rows of 2019, 2020
        ''' and 2021, only the 2020 row remains.
        ''' </summary>
        Public Function Filter() As FolhasVencimentoCollection
            ' Walks from the last index down, so removing the current item never shifts an item
            ' that has not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhasVencimento = Me(i)
                For Each where As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    shouldRemove = True
                                End If
                            ' Comparisons other than Equals leave shouldRemove False, so they
                            ' never drop an item.
                            Case Else
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(item)
                        ' Once the item is removed the remaining conditions are skipped, so an
                        ' item is removed at most once.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
#End Region
    End Class
#End Region

#Region " FolhasVencimento "
''' <summary>
''' One row of FolhasVencimentos. The ActiveRecord base holds the column values and the
''' new-or-existing flag that Save uses to choose between insert and update.
''' </summary>
<Serializable()> _
    Public Class FolhasVencimento
        Inherits ActiveRecord(Of FolhasVencimento)

#Region "Constructors"
        ''' <summary>
        ''' Builds a new, unsaved record: the schema is set up first so the defaults have columns to
        ''' fill, and MarkNew makes a later Save insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults runs instead; with
        ''' False, no defaults are applied at all.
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
        ''' Loads an existing row by its primary key, ID, after the defaults are set; this record is
        ''' not marked new.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals columnValue; the names in the Columns structure,
        ''' such as Columns.Mes, fit here.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Every constructor calls this first, so the shared schema exists before any column is
        ''' read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first use when no constructor has run yet, so static members such
        ''' as CreateQuery and the typed columns work without an instance.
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
        ''' The body runs only while IsSchemaInitialized is false, so repeated calls do not rebuild
        ''' or re-register the table. The order in which columns are added sets their indexes (ID 0,
        ''' Ano 1, Mes 2), and the typed column properties rely on those indexes.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("FolhasVencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                tblSchema.Columns.Add(colvarId)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                tblSchema.Columns.Add(colvarAno)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                tblSchema.Columns.Add(colvarMes)
                ' Stores the finished schema for the class and adds it to the provider under the
                ' table name.
                BaseSchema = tblSchema
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FolhasVencimentos", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a Query over this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Maps to the ID column, which the schema marks as auto-increment; Update sets it to
        ''' choose the row to change.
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

        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' A NULL Ano reads as 0, so the getter cannot tell a stored zero from a missing
                ' year; AnoHasValue can.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano))
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML. Setting it to False stores NULL. Setting it to True stores 0 only when
        ''' Ano is NULL and keeps any existing value, so True on Ano 2020 leaves 2020.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Follows the same rule as Ano: NULL reads as 0, and MesHasValue reveals a missing
                ' month.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes))
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        ''' <summary>
        ''' Works like AnoHasValue for Mes: False writes NULL, and True turns NULL into 0 but keeps
        ''' any other month.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

#End Region

#Region "Methods"

#Region "Insert"
        ''' <summary>
        ''' Creates, fills and saves a new row in one call, and leaves ID to the auto-increment
        ''' column. Ano and Mes are always given integers here, so this helper cannot store NULL in
        ''' them.
        ''' </summary>
        Public Shared Sub Insert(ByVal varAno As Integer, ByVal varMes As Integer)
            Dim item As New FolhasVencimento()
            item.Ano = varAno
            item.Mes = varMes

            ' Inside a web request the saving user is the request's identity; otherwise it is the
            ' thread's current principal.
            If Not (HttpContext.Current Is Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Update"
        ''' <summary>
        ''' Writes the given values over the row whose ID is varId, without loading that row first.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varAno As Integer, ByVal varMes As Integer)
            Dim item As New FolhasVencimento()
            item.Id = varId
            item.Ano = varAno
            item.Mes = varMes
            ' Clearing IsNew makes Save update the existing row; without this line it would insert
            ' a second row.
            item.IsNew = False

            If Not (HttpContext.Current Is Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Index 0 is ID only because GetTableSchema adds it first; AnoColumn uses index 1 and
        ''' MesColumn index 2 for the same reason.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column names used by the accessors and constructors. A Visual Basic structure needs at
        ''' least one instance field, which is the only role x plays here. Id maps to the upper-case
        ''' column ID.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
        End Structure

#End Region
    End Class
#End Region
End Namespace
