' Stand-in for the maker's core library (InovarMais.Core.SQL), written from this project's callers.
' A database is given as a BdItem, an Integer taken as a BdItem, or a connection string. The SQL runs
' for real through System.Data.SqlClient.
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient

Namespace InovarMais.Core
    Public NotInheritable Class SQL
        Inherits [Shared]

        Private Sub New()
        End Sub

        ''' <summary>Placeholder argument; the helpers leave it out of the command.</summary>
        Public Shared ReadOnly EmptyParam As New SqlParameter("@EmptyParam", DBNull.Value)

        Private Shared ReadOnly _overrides As New Dictionary(Of BdItem, String)

        ''' <summary>The connection string given by SetConnectionString, else the configured one named
        ''' like the member, else "".</summary>
        Public Shared Function GetConnectionString(bd As BdItem) As String
            SyncLock _overrides
                If _overrides.ContainsKey(bd) Then Return _overrides(bd)
            End SyncLock
            Dim cs = ConfigurationManager.ConnectionStrings(bd.ToString())
            Return If(cs Is Nothing, "", cs.ConnectionString)
        End Function

        Public Shared Sub SetConnectionString(bd As BdItem, connectionString As String)
            SyncLock _overrides
                _overrides(bd) = connectionString
            End SyncLock
        End Sub

        Private Shared Function Cnn(bd As Object) As String
            If TypeOf bd Is String Then Return CStr(bd)
            Return GetConnectionString(CType(bd, BdItem))
        End Function

        ''' <summary>The database (Initial Catalog) of the connection string.</summary>
        Public Shared Function GetBdName(bd As Object) As String
            Return New SqlConnectionStringBuilder(Cnn(bd)).InitialCatalog
        End Function

        Public Shared Function CanConnectTo(bd As Object) As Boolean
            Dim cs = Cnn(bd)
            If String.IsNullOrWhiteSpace(cs) Then Return False
            Try
                Using c As New SqlConnection(cs)
                    c.Open()
                    Return True
                End Using
            Catch
                Return False
            End Try
        End Function

        Public Shared Function Parameter(name As String, value As Object) As SqlParameter
            Return New SqlParameter(If(name.StartsWith("@"), name, "@" & name), If(value, DBNull.Value))
        End Function

        Public Shared Function Parameter(Of T)(name As String, value As T) As SqlParameter
            Return Parameter(name, CObj(value))
        End Function

        ' Runs work on an open connection with a command holding the given parameters (EmptyParam and
        ' Nothing left out); the parameters are released afterwards so callers can reuse them.
        Private Shared Function Run(Of R)(bd As Object, sql As String, timeout As Integer, ps As IEnumerable(Of SqlParameter), work As Func(Of SqlCommand, R)) As R
            Using c As New SqlConnection(Cnn(bd)), cmd As New SqlCommand(sql, c)
                cmd.CommandTimeout = timeout
                If ps IsNot Nothing Then
                    For Each p In ps
                        If p IsNot Nothing AndAlso p IsNot EmptyParam Then cmd.Parameters.Add(p)
                    Next
                End If
                Try
                    c.Open()
                    Return work(cmd)
                Finally
                    cmd.Parameters.Clear()
                End Try
            End Using
        End Function

        ' The callers pass no parameter, or one (EmptyParam when they have none) and then any more; a
        ' timeout (seconds, 0 for none) comes before a list of parameters.

        ''' <summary>Runs a query and returns its first result as a table.</summary>
        Public Shared Function Q(bd As Object, strSQL As String) As DataTable
            Return Fill(bd, strSQL, Nothing)
        End Function

        Public Shared Function Q(bd As Object, strSQL As String, p As SqlParameter, ParamArray ps As SqlParameter()) As DataTable
            Return Fill(bd, strSQL, ps.Prepend(p))
        End Function

        ' The same under the argument names that some callers give (conn:=, Sql:=, P:=).
        Public Shared Function Q(conn As String, Sql As String, P As SqlParameter, ParamArray ps As SqlParameter()) As DataTable
            Return Fill(conn, Sql, ps.Prepend(P))
        End Function

        Public Shared Function Q(bd As Object, strSQL As String, ps As IEnumerable(Of SqlParameter)) As DataTable
            Return Fill(bd, strSQL, ps)
        End Function

        Private Shared Function Fill(bd As Object, strSQL As String, ps As IEnumerable(Of SqlParameter)) As DataTable
            Return Run(bd, strSQL, 30, ps,
                       Function(cmd)
                           Dim dt As New DataTable()
                           Using a As New SqlDataAdapter(cmd)
                               a.Fill(dt)
                           End Using
                           Return dt
                       End Function)
        End Function

        ''' <summary>Runs a statement inside a transaction, rolled back when it fails.</summary>
        Public Shared Sub X(bd As Object, strSQL As String)
            X(bd, strSQL, 30, Nothing)
        End Sub

        Public Shared Sub X(bd As Object, strSQL As String, p As SqlParameter, ParamArray ps As SqlParameter())
            X(bd, strSQL, 30, ps.Prepend(p))
        End Sub

        ' The same under the argument names that some callers give (conn:=, Sql:=, P:=).
        Public Shared Sub X(conn As String, Sql As String, P As SqlParameter, ParamArray ps As SqlParameter())
            X(conn, Sql, 30, ps.Prepend(P))
        End Sub

        Public Shared Sub X(bd As Object, strSQL As String, timeout As Integer, ParamArray ps As SqlParameter())
            X(bd, strSQL, timeout, DirectCast(ps, IEnumerable(Of SqlParameter)))
        End Sub

        Public Shared Sub X(bd As Object, strSQL As String, timeout As Integer, ps As IEnumerable(Of SqlParameter))
            ' Callers gather statements in a loop over rows and run the batch even when it stayed empty.
            If String.IsNullOrWhiteSpace(strSQL) Then Return
            Run(bd, strSQL, timeout, ps,
                Function(cmd)
                    Using tr = cmd.Connection.BeginTransaction()
                        cmd.Transaction = tr
                        cmd.ExecuteNonQuery()
                        tr.Commit()
                    End Using
                    Return 0
                End Function)
        End Sub

        ''' <summary>Runs a statement without a transaction (for statements that refuse one).</summary>
        Public Shared Sub X_NoTrans(bd As Object, strSQL As String, Optional timeout As Integer = 30, Optional ps As IEnumerable(Of SqlParameter) = Nothing)
            Run(bd, strSQL, timeout, ps, Function(cmd) cmd.ExecuteNonQuery())
        End Sub

        ''' <summary>Runs an insert and returns the identity it created (0 when none).</summary>
        Public Shared Function I(bd As Object, strSQL As String, Optional ps As IEnumerable(Of SqlParameter) = Nothing) As Integer
            Dim id = Run(bd, strSQL & ";" & vbCrLf & "SELECT CAST(SCOPE_IDENTITY() AS INT)", 30, ps, Function(cmd) cmd.ExecuteScalar())
            Return If(id Is Nothing OrElse id Is DBNull.Value, 0, CInt(id))
        End Function
    End Class

    ''' <summary>SQL's members under their simple names, for the callers that import InovarMais.Core but
    ''' not InovarMais.Core.SQL (an import of SQL takes precedence over these).</summary>
    Public Module SqlMembers
        Public ReadOnly EmptyParam As SqlParameter = SQL.EmptyParam

        Public Function Q(bd As Object, strSQL As String, p As SqlParameter, ParamArray ps As SqlParameter()) As DataTable
            Return SQL.Q(bd, strSQL, p, ps)
        End Function

        Public Sub X(bd As Object, strSQL As String, p As SqlParameter, ParamArray ps As SqlParameter())
            SQL.X(bd, strSQL, p, ps)
        End Sub

        Public Sub X(bd As Object, strSQL As String, timeout As Integer, ParamArray ps As SqlParameter())
            SQL.X(bd, strSQL, timeout, ps)
        End Sub

        Public Sub X(bd As Object, strSQL As String, timeout As Integer, ps As IEnumerable(Of SqlParameter))
            SQL.X(bd, strSQL, timeout, ps)
        End Sub

        Public Function Parameter(name As String, value As Object) As SqlParameter
            Return SQL.Parameter(name, value)
        End Function

        Public Function CanConnectTo(bd As Object) As Boolean
            Return SQL.CanConnectTo(bd)
        End Function

        Public Function GetBdName(bd As Object) As String
            Return SQL.GetBdName(bd)
        End Function
    End Module
End Namespace
