' Runs raw SQL for the update service: a non-query executor, and a check that counts D_Versao rows
' matching the given version and the _pkEscola value.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

    Private Sub ExecuteSQL(connectionString As String, query As String, Optional timeOut As Integer = 0)
        ' A blank or whitespace-only query returns without opening a connection. A timeOut of zero
        ' or less keeps the default command timeout.
        If Trim(query) = "" Then Exit Sub
        Using conn As New SqlConnection(connectionString)
            Using cmd As SqlCommand = New SqlCommand(query, conn)
                If timeOut > 0 Then cmd.CommandTimeout = timeOut
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function VerificaVersaoJaExiste(versao As String) As Boolean
        ' Single quotes in versao are doubled so the value stays inside its SQL string literal.
        ' Any count above zero means the version exists.
        Return ExecuteSQLScalar(SubsonicProviderHelpers.Ident, "SELECT COUNT(Versao) FROM D_Versao WHERE FK_Escola = " & _pkEscola & " AND Versao = '" & Replace(versao, "'", "''") & "'", 0) > 0
    End Function

End Class
End Namespace
