' Checks the Pessoal database's schema through INFORMATION_SCHEMA and drops a column only if the
' column check finds it. A missing column is skipped silently, and errors are logged rather than
' raised to the caller.
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports i9.Services
Imports Newtonsoft.Json
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Avaliacoes

Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService
    Public Shared Function VerificaExisteTabela(ByVal nomeTabela As String) As Boolean
        Dim Strsql As String = "SELECT * "
        Strsql &= "FROM INFORMATION_SCHEMA.TABLES "
        Strsql &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @nomeTabela) "
        Strsql &= "ORDER BY TABLE_TYPE "
        ' Any returned row counts as existing; views are excluded by the TABLE_TYPE filter.
        If SQL.Q(SubsonicProviderHelpers.Pessoal, Strsql, SQL.Parameter("nomeTabela", nomeTabela)).Rows.Count = 0 Then Return False Else Return True
    End Function

    Public Shared Function VerificaExisteCampoTabela(ByVal nomeTabela As String, Campo As String) As Boolean
        Dim Strsql As String = "SELECT * "
        Strsql &= "FROM INFORMATION_SCHEMA.COLUMNS "
        Strsql &= "WHERE (TABLE_NAME = @nomeTabela) AND (COLUMN_NAME = @Campo) "
        ' Matches on table and column name only, with no schema filter, so a same-named table in
        ' any schema counts.
        If SQL.Q(SubsonicProviderHelpers.Pessoal, Strsql, SQL.Parameter("nomeTabela", nomeTabela), SQL.Parameter("Campo", Campo)).Rows.Count = 0 Then Return False Else Return True
    End Function

    Public Shared Sub ApagaCampo(Campo As String, Tabela As String)
        Dim Sql As String = ""

        Try
            If VerificaExisteCampoTabela(Tabela, Campo) = True Then
                ' T-SQL names that begin with a digit must be bracketed; only these two Escola
                ' columns get this treatment.
                Select Case Tabela
                    Case "Escola"
                        Select Case Campo
                            Case "2Ciclo"
                                Campo = "[2Ciclo]"
                            Case "3Ciclo"
                                Campo = "[3Ciclo]"
                        End Select
                End Select

                ' Identifiers cannot be passed as SQL parameters, so both names are concatenated
                ' into the statement.
                Sql = "ALTER TABLE " & Tabela & " DROP COLUMN " & Campo & " "
                ActualizacoesFuncoes.ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
            End If
        Catch ex As Exception
            ' The logged column name may include the brackets added above.
            EscreveLogErro("Apagar campo '" & Campo & "' na tabela '" & Tabela & "'", ex.Message)
        End Try
    End Sub

End Class
End Namespace
