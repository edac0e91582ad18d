' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the connection factory, the connection it opens (over System.Data.SqlClient) and the SQL Server dialect.
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite.SqlServer

Namespace ServiceStack.OrmLite
    Public NotInheritable Class SqlServerDialect
        Public Shared ReadOnly Provider As New SqlServerOrmLiteDialectProvider()
    End Class

    Public NotInheritable Class OrmLiteConfig
        ''' <summary>
        ''' Starts as the SQL Server provider, so code that never builds a factory still gets one.
        ''' In the real library this property has no default, and reading it before it is set
        ''' throws.
        ''' </summary>
        Public Shared Property DialectProvider As SqlServerOrmLiteDialectProvider = SqlServerDialect.Provider
    End Class

    Public Class OrmLiteConnectionFactory
        Public Property ConnectionString As String
        Public Property DialectProvider As SqlServerOrmLiteDialectProvider

        Public Sub New(connectionString As String, dialectProvider As SqlServerOrmLiteDialectProvider)
            Me.ConnectionString = connectionString
            Me.DialectProvider = dialectProvider
            OrmLiteConfig.DialectProvider = dialectProvider
        End Sub

        Public Function OpenDbConnection() As IDbConnection
            Dim conn As New OrmLiteConnection(New SqlConnection(ConnectionString))
            conn.Open()
            Return conn
        End Function
    End Class

    ''' <summary>A SqlConnection that keeps its open transaction and gives it to the commands it creates.</summary>
    Public Class OrmLiteConnection
        Implements IDbConnection, DataAccess.IHasDbConnection

        Private ReadOnly _conn As IDbConnection
        Public Property Transaction As IDbTransaction
        Friend Property LastInsertId As Long

        Public Sub New(conn As IDbConnection)
            _conn = conn
        End Sub

        Public ReadOnly Property DbConnection As IDbConnection Implements DataAccess.IHasDbConnection.DbConnection
            Get
                Return _conn
            End Get
        End Property

        Public Property ConnectionString As String Implements IDbConnection.ConnectionString
            Get
                Return _conn.ConnectionString
            End Get
            Set(value As String)
                _conn.ConnectionString = value
            End Set
        End Property

        Public ReadOnly Property ConnectionTimeout As Integer Implements IDbConnection.ConnectionTimeout
            Get
                Return _conn.ConnectionTimeout
            End Get
        End Property

        Public ReadOnly Property Database As String Implements IDbConnection.Database
            Get
                Return _conn.Database
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState Implements IDbConnection.State
            Get
                Return _conn.State
            End Get
        End Property

        Public Function BeginTransaction() As IDbTransaction Implements IDbConnection.BeginTransaction
            Transaction = _conn.BeginTransaction()
            Return Transaction
        End Function

        Public Function BeginTransaction(il As IsolationLevel) As IDbTransaction Implements IDbConnection.BeginTransaction
            Transaction = _conn.BeginTransaction(il)
            Return Transaction
        End Function

        Public Sub ChangeDatabase(databaseName As String) Implements IDbConnection.ChangeDatabase
            _conn.ChangeDatabase(databaseName)
        End Sub

        Public Sub Close() Implements IDbConnection.Close
            _conn.Close()
        End Sub

        Public Function CreateCommand() As IDbCommand Implements IDbConnection.CreateCommand
            Dim cmd = _conn.CreateCommand()
            If Transaction IsNot Nothing AndAlso Transaction.Connection IsNot Nothing Then cmd.Transaction = Transaction
            Return cmd
        End Function

        Public Sub Open() Implements IDbConnection.Open
            _conn.Open()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _conn.Dispose()
        End Sub
    End Class
End Namespace

Namespace ServiceStack.OrmLite.SqlServer
    Public Class SqlServerOrmLiteDialectProvider
        Public Overridable Function GetQuotedName(name As String) As String
            Return "[" & name.Replace("]", "]]") & "]"
        End Function

        Public Overridable Function GetQuotedColumnName(columnName As String) As String
            Return GetQuotedName(columnName)
        End Function

        Public Overridable Function GetQuotedTableName(modelDef As ModelDefinition) As String
            Return If(modelDef.Schema Is Nothing, "", GetQuotedName(modelDef.Schema) & ".") & GetQuotedName(modelDef.ModelName)
        End Function

        ''' <summary>SQL Server column type, as OrmLite 3.9 chose it (strings VARCHAR(8000) unless StringLength says).</summary>
        Public Overridable Function GetColumnDefinition(f As FieldDefinition) As String
            Dim t = If(Nullable.GetUnderlyingType(f.FieldType), f.FieldType)
            Dim sqlType As String
            If t Is GetType(String) OrElse OrmLiteSql.IsComplex(t) OrElse (t.IsEnum AndAlso Not t.IsDefined(GetType(FlagsAttribute), False)) Then
                Dim len = If(f.FieldLength, 8000)
                sqlType = If(len > 8000, "VARCHAR(MAX)", "VARCHAR(" & len & ")")
            ElseIf t Is GetType(Integer) OrElse t.IsEnum Then
                sqlType = "INTEGER"
            ElseIf t Is GetType(Long) Then
                sqlType = "BIGINT"
            ElseIf t Is GetType(Boolean) Then
                sqlType = "BIT"
            ElseIf t Is GetType(Date) Then
                sqlType = "DATETIME"
            ElseIf t Is GetType(Decimal) Then
                sqlType = "DECIMAL(38,6)"
            ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                sqlType = "FLOAT"
            ElseIf t Is GetType(Guid) Then
                sqlType = "UNIQUEIDENTIFIER"
            ElseIf t Is GetType(Byte()) Then
                sqlType = "VARBINARY(MAX)"
            Else
                sqlType = "VARCHAR(8000)"
            End If
            Dim sql = GetQuotedColumnName(f.FieldName) & " " & sqlType
            If f.IsPrimaryKey Then
                sql &= " PRIMARY KEY" & If(f.AutoIncrement, " IDENTITY(1,1)", "")
            Else
                sql &= If(f.IsNullable, " NULL", " NOT NULL")
                If f.AutoIncrement Then sql &= " IDENTITY(1,1)"
            End If
            If Not String.IsNullOrEmpty(f.DefaultValue) Then sql &= " DEFAULT (" & f.DefaultValue & ")"
            Return sql
        End Function
    End Class
End Namespace
