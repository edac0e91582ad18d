' Provides the helpers that the schema-update steps rely on. These cover column additions and
' renames that are safe to repeat, checks for whether a table or column exists, retiring a table
' by renaming it, version records in D_VersaoCaderneta, error logging, and plain ADO.NET query
' helpers. Most schema changes first look in INFORMATION_SCHEMA or syscolumns, so running a step
' twice leaves the database as it was. Actualiza(Action, String) ties them together: it skips a
' step whose version is already recorded for the current school, runs it, then records the
' version, and it logs any exception instead of rethrowing it. Queries are built by string
' concatenation and use the _Cnn connection string and the fkEscola school id held in the other
' part of the class.
Option Strict Off
Imports InovarMais.Core

Imports System.Data.SqlClient

Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALCADERNETA
Partial Class ActualizacaoService

    ''' <summary>
    ''' Returns the name that SQL.GetBdName gives for the Basico connection, followed by ".dbo".
    ''' Callers append ".[Table]" to get a three-part table name.
    ''' </summary>
    Private Function GetPreCicloUmDBName() As String
        Return SQL.GetBdName(ConnString.SubsonicProviderHelpers.Basico) & ".dbo"
    End Function
    ''' <summary>
    ''' Same as the Basico helper but for the Ident connection; CriaOfertasAlunos uses it when
    ''' reading D_NomeAnoEscolar.
    ''' </summary>
    Private Function GetIdentDBName() As String
        Return SQL.GetBdName(ConnString.SubsonicProviderHelpers.Ident) & ".dbo"
    End Function

#Region "Coluna Tabela"

    ''' <summary>
    ''' Adiciona o campo Fk_Sumario à tabela CA_DiasTemposLectivos
    ''' </summary>
    Private Sub AdicionaCampoPkSumarioTabelaTemposDias()

        ' The ALTER runs only when syscolumns has no Fk_Sumario entry for the table, so repeating
        ' the step is harmless. The column is nullable, so existing rows need no value.
        Dim sqlAddPkSumarioCampoTemposDias As String = _
           " IF NOT EXISTS ( " & _
           "SELECT  * " & _
           "   FROM   syscolumns " & _
           " WHERE  id = OBJECT_ID('CA_DiasTemposLectivos')" & _
           " AND name = 'Fk_Sumario' )  " & _
           "ALTER TABLE CA_DiasTemposLectivos " & _
           "ADD Fk_Sumario int NULL "
        ExecuteSQL(sqlAddPkSumarioCampoTemposDias)

    End Sub
    ''' <summary>
    ''' Renames Fk_Descritor to Fk_Dominio unless Fk_Dominio already exists. If the table has
    ''' neither column, sp_rename raises an error, and ExecuteSQL lets it reach the calling step.
    ''' </summary>
    Private Sub AlteraNomeColunaPkDominioTabelaObservacoesDescritoresMonitorizacao()
        Dim sqlAlteraColuna As String = _
            " IF NOT EXISTS ( " & _
           "SELECT  * " & _
           "   FROM   syscolumns " & _
           " WHERE  id = OBJECT_ID('CA_ObservacoesDescritoresMonitorizacao')" & _
           " AND name = 'Fk_Dominio' ) " & _
           "EXEC sp_rename  @objname = 'CA_ObservacoesDescritoresMonitorizacao.Fk_Descritor', " & _
           " @newname = 'Fk_Dominio', " & _
           " @objtype = 'COLUMN' "
        ExecuteSQL(sqlAlteraColuna)
    End Sub
#End Region

#Region "Adiciona Campo a Tabela"

    ''' <summary>
    ''' Adds a column only if INFORMATION_SCHEMA lists no column of that name in a table of that
    ''' name. An existing column is left as it is, even if its type differs. The type text is
    ''' appended as given, e.g. "VARCHAR(2000)". If the table itself is missing, the ALTER fails and
    ''' the exception leaves this method, which ends the calling step.
    ''' </summary>
    Private Sub AdicionaCampo(newCollumnName As String, _
                              newCollumnDataType As String, _
                              ScopeTable As String)

        Dim strValidaCampo As String = _
                   " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                                  "WHERE TABLE_NAME = '" & ScopeTable & "' " & _
                                  "AND COLUMN_NAME = '" & newCollumnName & "' ) " & _
                    "ALTER TABLE " & ScopeTable & " ADD " & newCollumnName & " " & newCollumnDataType
        ExecuteSQL(strValidaCampo)

    End Sub

    ''' <summary>
    ''' Fk_Descritor can be added here because the creation step renamed the table's original
    ''' Fk_Descritor column to Fk_Dominio.
    ''' </summary>
    Private Sub AdicionaCamposTabelaObservacoesMonitorizacao()

        AdicionaCampo("Fk_Descritor", "INT", "CA_ObservacoesDescritoresMonitorizacao")
        AdicionaCampo("TextoDescritor", "VARCHAR(2000)", "CA_ObservacoesDescritoresMonitorizacao")
        AdicionaCampo("Fk_Conteudo", "INT", "CA_ObservacoesDescritoresMonitorizacao")
        AdicionaCampo("TextoConteudo", "VARCHAR(2000)", "CA_ObservacoesDescritoresMonitorizacao")

    End Sub
    ''' <summary>
    ''' The BIT columns are added without NOT NULL, so existing configuration rows get NULL.
    ''' </summary>
    Private Sub AdicionaCamposTabelaObservacoesConfig()

        AdicionaCampo("RelacionaComConteudo", "BIT", "CA_ConfiguracoesObsMonitorizacao")
        AdicionaCampo("RelacionaComDominio", "BIT", "CA_ConfiguracoesObsMonitorizacao")

    End Sub


#End Region

#Region "Actualizacao"

    ''' <summary>
    ''' Runs one update step at most once per school, using the version label as the key in
    ''' D_VersaoCaderneta. The version is written only after passo returns. So if the step throws,
    ''' the version stays unrecorded and the step is tried again on a later call, with the exception
    ''' logged under the label. Errors that a step handles itself, such as those inside
    ''' CriaTabela(String), do not stop the version from being recorded.
    ''' </summary>
    Private Sub Actualiza(passo As Action, versao As String)

        Try
            If VerificaVersaoJaExiste(versao) Then Return
            passo.Invoke()
            GravaVersao(versao)

        Catch ex As Exception
            EscreveLogErro(versao, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the rows for the current fkEscola with this exact version text; any count above zero
    ''' means the step already ran.
    ''' </summary>
    Private Function VerificaVersaoJaExiste(versao As String) As Boolean
        Dim strSql As String = "SELECT COUNT(Versao) " & _
                               "FROM D_VersaoCaderneta " & _
                               "WHERE FK_Escola = " & fkEscola & " AND Versao = '" & versao & "'"
        Return ExecuteSQLScalar(ConnString.SubsonicProviderHelpers.Basico, strSql) > 0
    End Function

    ''' <summary>
    ''' Writes a short line to the Windows Application event log under the source "Alunos_Site". It
    ''' also queues a longer message in ListaErrosActualizacaoWeb, which Actualiza(Integer, Date)
    ''' returns to its caller. The event-log result is ignored, so a logging failure never stops the
    ''' update.
    ''' </summary>
    Private Sub EscreveLogErro(Tipo As String, Erro As String)

        Dim strErroInt As String = ""
        strErroInt = Date.Now & " // " & Tipo & " // " & Erro

        Dim strErroWeb As String = Date.Now & " » CADERNETA DO ALUNO - " & Tipo & vbCrLf & vbCrLf & Erro
        WriteToEventLog(strErroInt, "Alunos_Site")
        ListaErrosActualizacaoWeb.Add(strErroWeb)

    End Sub

    ''' <summary>
    ''' Registers the event source the first time it is used. Any failure, whether in registering or
    ''' in writing, is caught and reported as False rather than thrown. The EventLog instance is
    ''' disposed in Finally on both paths.
    ''' </summary>
    Private Function WriteToEventLog(Entry As String, _
                                     Optional AppName As String = "VB.NET Application", _
                                     Optional EventType As EventLogEntryType = EventLogEntryType.Error, _
                                     Optional LogName As String = "Application") As Boolean

        Dim objEventLog As New EventLog()
        Try
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If
            objEventLog.Source = AppName
            objEventLog.WriteEntry(Entry, EventType)
            Return True
        Catch ex As Exception
            Return False
        Finally
            objEventLog.Dispose()
        End Try

    End Function


#End Region

#Region "Gestao Conta"

    ''' <summary>
    ''' Returns a school's highest recorded version as an integer by removing the dots before the
    ''' cast. For example, "2011.027" becomes 2011027 and "2013.001" becomes 2013001. With no rows,
    ''' MAX is NULL and the CASE yields 0. A label that is not numeric once its dots are removed
    ''' makes the CAST fail.
    ''' </summary>
    Private Function DaVersaoBaseDados(IDEscola As Integer) As Integer

        Dim strSql As String = ""
        strSql = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        strSql = strSql & "FROM D_VersaoCaderneta "
        strSql = strSql & "WHERE (FK_Escola = " & IDEscola & ") "
        Dim ds As DataSet = GetDataSet(strSql)
        ' An aggregate without GROUP BY returns one row, so this guard covers only an unexpected
        ' empty result.
        If ds.Tables(0).Rows.Count = 0 Then Return 0
        Return ds.Tables(0).Rows(0)(0)

    End Function
    ''' <summary>
    ''' Uses the school set by the latest Actualiza(Integer, Date) call; fkEscola is 0 before any
    ''' call.
    ''' </summary>
    Private Function DaVersaoBD() As Integer
        Return DaVersaoBaseDados(fkEscola)
    End Function

    ''' <summary>
    ''' Matches base tables only, so a view with the same name counts as missing. The name is
    ''' compared without a schema, so a table of that name in any schema counts.
    ''' </summary>
    Private Function VerificaExisteTabela(nomeTabela As String) As Boolean

        Dim strSql As String = "SELECT * "
        strSql = strSql & "FROM INFORMATION_SCHEMA.TABLES "
        strSql = strSql & "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & nomeTabela & "') "
        strSql = strSql & "ORDER BY TABLE_TYPE "

        Dim ds As DataSet = GetDataSet(strSql)
        If ds.Tables(0).Rows.Count = 0 Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Repeats the existence check so that a direct caller cannot add a duplicate row. Returns
    ''' False when the row already exists and True after inserting. The audit user fields are empty
    ''' strings and both timestamps come from the server clock.
    ''' </summary>
    Private Function GravaVersao(Versao As String) As Boolean

        ' Validar se a versão já foi inserida
        Dim strSql As String
        strSql = "SELECT Versao FROM D_VersaoCaderneta WHERE FK_Escola = " & fkEscola & " AND Versao = '" & Versao & "'"
        Dim ds As DataSet = GetDataSet(strSql)
        If ds.Tables(0).Rows.Count > 0 Then Return False

        strSql = "INSERT INTO D_VersaoCaderneta " & _
                 "(FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                 "VALUES (" & fkEscola & ", '" & Versao & "', GETDATE(), '', GETDATE(), '' )"
        ExecuteSQL(strSql)
        Return True

    End Function

#End Region

#Region "Metodos de Acesso a Dados"

    ''' <summary>
    ''' Uses the _Cnn connection string; SqlDataAdapter.Fill opens and closes the connection itself,
    ''' and callers read Tables(0).
    ''' </summary>
    Private Function GetDataSet(query As String) As DataSet

        Dim ds As New DataSet()
        Dim myDataAdapter As New SqlDataAdapter(query, _Cnn)
        myDataAdapter.Fill(ds)
        Return ds

    End Function

    ''' <summary>
    ''' Same as GetDataSet but with a connection string supplied by the caller, used for queries
    ''' against the Ident database.
    ''' </summary>
    Private Function GetDataSetOtherConn(query As String, _
                                         connection As String) As DataSet
        Dim ds As New DataSet()
        Dim myDataAdapter As New SqlDataAdapter(query, connection)
        myDataAdapter.Fill(ds)
        Return ds

    End Function

    ''' <summary>
    ''' Opens a fresh connection for each statement, so calls in a row share no transaction. A step
    ''' that stops midway keeps the statements that already ran.
    ''' </summary>
    Private Sub ExecuteSQL(query As String)

        Using _connection As New SqlConnection(_Cnn)
            Using _command As New SqlCommand(query, _connection)
                _connection.Open()
                _command.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Under Option Strict Off the scalar Object is converted to Integer implicitly. An empty
    ''' result set gives Nothing, which converts to 0, while a DBNull value raises
    ''' InvalidCastException.
    ''' </summary>
    Private Function ExecuteSQLScalar(query As String) As Integer

        Using connection As New SqlConnection(_Cnn)
            Using cmd As New SqlCommand(query, connection)
                connection.Open()
                Return cmd.ExecuteScalar()
            End Using
        End Using

    End Function

#End Region

#Region "Elimina Tabela"

    ''' <summary>
    ''' Retires a table by renaming it, which keeps its data. The new name is the table name plus
    ''' "_unused", lengthened by one underscore while that name is taken. For example, with X_unused
    ''' present, X becomes X_unused_; with both present, X_unused__.
    ''' </summary>
    Private Sub EliminaTabela(tabela As String)

        If Not VerificaExisteTabela(tabela) Then Return
        Dim tabelaRep As String = tabela & "_unused"
        While VerificaExisteTabela(tabelaRep)
            tabelaRep &= "_"
        End While
        AlteraNomeTabela(tabela, tabelaRep)

    End Sub

    ''' <summary>
    ''' Does nothing when the source is missing or the target name is taken. The names reach
    ''' sp_rename as parameters rather than being spliced into the statement text.
    ''' </summary>
    Private Sub AlteraNomeTabela(tabela As String, novoNome As String)

        If Not VerificaExisteTabela(tabela) Then Return
        If VerificaExisteTabela(novoNome) Then Return
        SQL.X(_Cnn, "EXEC sp_rename @OldName, @NewName", _
              SQL.Parameter(Of String)("OldName", tabela), _
              SQL.Parameter(Of String)("NewName", novoNome))

    End Sub

#End Region

#Region "Eliminar Campo da Tabela"

    ''' <summary>
    ''' Drops the column only when INFORMATION_SCHEMA reports it. Errors from the DROP are not
    ''' caught here and reach the calling step, so its version stays unrecorded.
    ''' </summary>
    Private Sub EliminaCampo(campo As String, tabela As String)

        If Not VerificaExisteCampoTabela(tabela, campo) Then Return

        Dim strVestigio As String
        strVestigio = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        ExecuteSQL(strVestigio)

    End Sub

    Private Function VerificaExisteCampoTabela(nomeTabela As String, _
                                Campo As String) As Boolean

        Dim strSql As String
        strSql = "SELECT * "
        strSql = strSql & "FROM INFORMATION_SCHEMA.COLUMNS "
        strSql = strSql & "WHERE (TABLE_NAME = '" & nomeTabela & "') AND (COLUMN_NAME = '" & Campo & "') "

        Dim ds As DataSet = GetDataSet(strSql)
        If ds.Tables(0).Rows.Count = 0 Then Return False
        Return True

    End Function
    ''' <summary>
    ''' Renames only when the old column exists and the new name is free, so a second call with the
    ''' same arguments returns at the first check. Unlike EliminaCampo, an sp_rename error is logged
    ''' and swallowed here. The calling step therefore continues and its version is still recorded.
    ''' </summary>
    Private Sub AlteraNomeCampoNaTabela(tabela As String, _
                                        campoAntigo As String, _
                                        campoNovo As String)

        If Not VerificaExisteCampoTabela(tabela, campoAntigo) Then Return
        If VerificaExisteCampoTabela(tabela, campoNovo) Then Return
        Try
            ExecuteSQL("EXEC sp_rename '" & tabela & "." & campoAntigo & "', '" & campoNovo & "', 'COLUMN'")
        Catch ex As Exception
            EscreveLogErro("Alterar Nome Campos", ex.Message)
        End Try


    End Sub

#End Region

#Region "consulta_generica"

    ''' <summary>
    ''' Executes an inline SQL tsql Command query. The Connection string must be referencing the desired database.
    ''' </summary>
    ''' <param name="query">A string that represents an tsql command that returns one single value</param>
    ''' <param name="connectionString">The database connection string to be used </param>
    ''' <returns>an integer</returns>
    Private Function ExecuteSQLScalar(ByVal connectionString As String, ByVal query As String, _
                                      Optional ByVal timeOut As Integer = 0) As Integer

        ' A blank query returns 0 without opening a connection.
        If Trim(query) = "" Then Return 0

        Using connection As New SqlConnection(connectionString)
            Using cmd As New SqlCommand(query, connection)
                ' A timeOut of zero or less keeps the default SqlCommand timeout.
                If timeOut > 0 Then cmd.CommandTimeout = timeOut
                connection.Open()
                Return cmd.ExecuteScalar()
            End Using

        End Using

    End Function


#End Region


End Class
End Namespace
