' Stand-in for SubSonic 2.2, written from this project's callers: the generated ActiveRecord/ActiveList
' classes, the DB/Schema facades and the hand-written queries in src/. SQL Server SQL through
' System.Data.SqlClient, values as parameters. This file: table schemas, providers and DataService.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Reflection

Namespace SubSonic

    ''' <summary>
    ''' Keeps table schemas, named providers and a provider registry in memory, and runs SQL Server
    ''' commands through SqlClient with values passed as parameters. A provider is created the first
    ''' time its name is asked for. A table's schema exists only after its generated record class
    ''' has registered it.
    ''' </summary>
    Public Enum TableType
        Table
        View
    End Enum

    Public NotInheritable Class TableSchema
        Private Sub New()
        End Sub

        <Serializable>
        Public Class Table
            Public Sub New(tableName As String, tableType As TableType, provider As DataProvider)
                Me.TableName = tableName
                Me.TableType = tableType
                Me.Provider = provider
                Columns = New TableColumnCollection()
            End Sub

            Public Property TableName As String
            Public Property TableType As TableType
            Public Property SchemaName As String
            Public Property Provider As DataProvider
            Public Property Columns As TableColumnCollection

            Public ReadOnly Property QualifiedName As String
                Get
                    Return If(String.IsNullOrEmpty(SchemaName), "", "[" & SchemaName & "].") & "[" & TableName & "]"
                End Get
            End Property

            Friend ReadOnly Property PrimaryKey As TableColumn
                Get
                    Return Columns.FirstOrDefault(Function(c) c.IsPrimaryKey)
                End Get
            End Property
        End Class

        <Serializable>
        Public Class TableColumn
            Public Sub New(table As Table)
                Me.Table = table
            End Sub

            Public Property Table As Table
            Public Property ColumnName As String
            Public Property DataType As DbType
            Public Property MaxLength As Integer
            Public Property AutoIncrement As Boolean
            Public Property IsNullable As Boolean
            Public Property IsPrimaryKey As Boolean
            Public Property IsForeignKey As Boolean
            Public Property IsReadOnly As Boolean
            Public Property DefaultSetting As String
            Public Property Description As String
            Public Property ForeignKeyTableName As String

            Public ReadOnly Property QualifiedName As String
                Get
                    Return Table.QualifiedName & ".[" & ColumnName & "]"
                End Get
            End Property
        End Class

        <Serializable>
        Public Class TableColumnCollection
            Inherits List(Of TableColumn)

            Friend Function GetColumn(name As String) As TableColumn
                Return Me.FirstOrDefault(Function(c) String.Equals(c.ColumnName, name, StringComparison.OrdinalIgnoreCase))
            End Function
        End Class
    End Class

    ''' <summary>A named connection (the configuration's connection string of the same name) and its table schemas.</summary>
    Public Class DataProvider
        Private ReadOnly _name As String
        Private _connectionString As String
        Private ReadOnly _schemas As New Dictionary(Of String, TableSchema.Table)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property DefaultConnectionString As String
            Get
                If Not String.IsNullOrEmpty(_connectionString) Then Return _connectionString
                Return ConfigurationManager.ConnectionStrings(_name)?.ConnectionString
            End Get
        End Property

        Public Sub SetDefaultConnectionString(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Sub AddSchema(tableName As String, schema As TableSchema.Table)
            SyncLock _schemas
                _schemas(tableName) = schema
            End SyncLock
        End Sub

        Friend Function FindSchema(tableName As String) As TableSchema.Table
            SyncLock _schemas
                Dim t As TableSchema.Table = Nothing
                _schemas.TryGetValue(tableName, t)
                Return t
            End SyncLock
        End Function

        Friend Function CreateCommand(sql As String, parameters As IEnumerable(Of SqlParameter)) As SqlCommand
            Dim cmd As New SqlCommand(sql, New SqlConnection(DefaultConnectionString))
            For Each p In parameters
                cmd.Parameters.Add(p)
            Next
            cmd.Connection.Open()
            Return cmd
        End Function

        Friend Function ExecuteReader(sql As String, parameters As IEnumerable(Of SqlParameter)) As IDataReader
            Dim cmd = CreateCommand(sql, parameters)
            Try
                Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Catch
                cmd.Connection.Dispose()
                Throw
            End Try
        End Function

        Friend Function ExecuteScalar(sql As String, parameters As IEnumerable(Of SqlParameter)) As Object
            Using cmd = CreateCommand(sql, parameters), cn = cmd.Connection
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Friend Function ExecuteNonQuery(sql As String, parameters As IEnumerable(Of SqlParameter)) As Integer
            Using cmd = CreateCommand(sql, parameters), cn = cmd.Connection
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function ExecuteDataSet(sql As String, parameters As IEnumerable(Of SqlParameter)) As DataSet
            Dim ds As New DataSet()
            Using cmd = CreateCommand(sql, parameters), cn = cmd.Connection, da As New SqlDataAdapter(cmd)
                da.Fill(ds)
            End Using
            ' A batch that returns no result set still gives callers their Tables(0).
            If ds.Tables.Count = 0 Then ds.Tables.Add(New DataTable())
            Return ds
        End Function
    End Class

    Public NotInheritable Class DataService
        Private Shared ReadOnly _providers As New Dictionary(Of String, DataProvider)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _scanned As New HashSet(Of Assembly)

        Private Sub New()
        End Sub

        Public Shared Function GetInstance(providerName As String) As DataProvider
            SyncLock _providers
                Dim p As DataProvider = Nothing
                If Not _providers.TryGetValue(providerName, p) Then
                    p = New DataProvider(providerName)
                    _providers.Add(providerName, p)
                End If
                Return p
            End SyncLock
        End Function

        Public Shared ReadOnly Property Providers(providerName As String) As DataProvider
            Get
                Return GetInstance(providerName)
            End Get
        End Property

        ''' <summary>The schema a generated class registers; classes not yet used are initialised on a miss.</summary>
        Public Shared Function GetSchema(tableName As String, providerName As String) As TableSchema.Table
            ' Unlike SubSonic, whose GetSchema has the provider read the table's structure from
            ' the database, this stub returns only schemas that generated record classes have
            ' registered. On a miss it scans the loaded assemblies, each assembly only once, and
            ' gives Nothing for a table that no class registers.
            Dim provider = GetInstance(providerName)
            Dim t = provider.FindSchema(tableName)
            If t Is Nothing Then
                InitialiseGeneratedClasses()
                t = provider.FindSchema(tableName)
            End If
            Return t
        End Function

        Friend Shared Function FindSchema(tableName As String) As TableSchema.Table
            SyncLock _providers
                For Each p In _providers.Values
                    Dim t = p.FindSchema(tableName)
                    If t IsNot Nothing Then Return t
                Next
            End SyncLock
            Return Nothing
        End Function

        ''' <summary>Reads the shared Schema property of every record class in the loaded assemblies, which registers its table.</summary>
        Friend Shared Sub InitialiseGeneratedClasses()
            Dim own = GetType(DataService).Assembly.GetName().Name
            For Each asm In AppDomain.CurrentDomain.GetAssemblies()
                SyncLock _scanned
                    If Not _scanned.Add(asm) Then Continue For
                End SyncLock
                If asm.IsDynamic OrElse Not asm.GetReferencedAssemblies().Any(Function(n) n.Name = own) Then Continue For
                Dim types As Type()
                Try
                    types = asm.GetTypes()
                Catch ex As ReflectionTypeLoadException
                    types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
                End Try
                For Each t In types
                    If t.IsAbstract OrElse t.ContainsGenericParameters OrElse Not IsRecord(t) Then Continue For
                    Dim prop = t.GetProperty("Schema", BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly)
                    Try
                        prop?.GetValue(Nothing, Nothing)
                    Catch ex As TargetInvocationException
                        ' A class whose schema cannot be built registers no table.
                    End Try
                Next
            Next
        End Sub

        Private Shared Function IsRecord(t As Type) As Boolean
            Dim b = t.BaseType
            While b IsNot Nothing
                If b.IsGenericType AndAlso b.GetGenericTypeDefinition() Is GetType(RecordBase(Of )) Then Return True
                b = b.BaseType
            End While
            Return False
        End Function
    End Class

End Namespace
