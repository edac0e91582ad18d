' Adds missing columns to the database schema and fills them with starting values. It also holds
' helpers for lookups, logging and raw SQL. CriaCampo runs ALTER TABLE only when the table exists
' and the column does not, then picks a data step for that table and column. Two of those steps
' move lesson-slot rows in D_AnoLectivoTempoLectivo from being keyed by group to being keyed by
' level-group, using InsereTemposLectivosAgrupamentos and DaNovoIDTempoLectivo. Queries are built
' as text and sent through the SQL helper, GetDataSet, ExecuteSQLScalar or ExecuteSQL. Errors go
' to the Windows event log and to the instance's web error list.
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

#Region " PARTIAL 11 "
#Region " PARTE - CriaActualizaCampo(sl) "

    ''' <summary>
    ''' Returns True only when this call added the column. One exception is FK_EscolaAgrupamento
    ''' when FK_EscolaAgrupamentoNivelEnsino already exists: the column is still added, but the
    ''' result is False. Tamanho is appended verbatim after the column name, so it must carry the
    ''' full SQL type text.
    ''' </summary>
    Private Function CriaCampo(Campo As String, Tabela As String, Tamanho As String) As Boolean
        Dim strSql As String
        Dim sql2 As String
        Dim oDr As DataRow
        Dim dtHorario As System.Data.DataTable
        Dim idTempo As Integer

        ' A missing table ends the call before any SQL runs.
        If Not VerificaExisteTabela(Tabela) Then
            Return False
        End If

        If Not VerificaExisteCampoTabela(Tabela, Campo) Then
            ' The ALTER runs before the Select Case, so every data step below can assume the new
            ' column is present.
            strSql = "ALTER TABLE " & Tabela & " ADD " & Campo & "  " & Tamanho & " "
            SQL.X(BdItem.Ident, strSql, SQL.EmptyParam)

            sql2 = ""

            ' Only the table and column pairs listed here get starting data. Any other new column
            ' is left as the ALTER created it.
            Select Case Tabela
                Case "D_AnoLectivoTempoLectivo"
                    Select Case Campo
                        Case "FK_EscolaAgrupamento" '- ID (FK_EscolaAgrupamento = 0)
                            ' If the level-group column is already there, the slot data has
                            ' already been laid out by level-group. Stamping group keys again
                            ' would be wrong, so the code stops here.
                            If VerificaExisteCampoTabela(Tabela, "FK_EscolaAgrupamentoNivelEnsino") Then
                                Return False
                            Else
                                ' Zeroing first marks every existing slot as global.
                                ' InsereTemposLectivosAgrupamentos then overwrites the key year by
                                ' year where a parent group is found.
                                sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                                InsereTemposLectivosAgrupamentos()
                            End If

                        Case "FK_EscolaAgrupamentoNivelEnsino"

                            '---------------------------------
                            ' Agrupamento PAI
                            '---------------------------------
                            Dim sqlAux As String = ""
                            ' Each level-group row gets its own copy of the slots, taken from its
                            ' group or from the global set.
                            sql2 = "SELECT PK_EscolasAgrupamentoNivelEnsino, FK_EscolaAgrupamento FROM D_EscolasAgrupamentoNivelEnsino"
                            For Each dtDados As DataRow In GetDataSet(SubsonicProviderHelpers.Ident, sql2).Tables(0).Rows

                                ' Slots already tied to this level's group are copied. When there are none,
                                ' the global slots (FK_EscolaAgrupamento = 0) are copied instead.
                                Dim sqlTemp As String = "SELECT * FROM D_AnoLectivoTempoLectivo WHERE FK_EscolaAgrupamento = " & CInt(dtDados.Item("FK_EscolaAgrupamento"))
                                Dim dtTempoExiste As System.Data.DataTable = SQL.Q(BdItem.Ident, sqlTemp, SQL.EmptyParam)
                                If dtTempoExiste.Rows.Count = 0 Then
                                    sqlTemp = "SELECT * FROM D_AnoLectivoTempoLectivo WHERE FK_EscolaAgrupamento = 0"
                                    dtTempoExiste = SQL.Q(BdItem.Ident, sqlTemp, SQL.EmptyParam)
                                End If

                                For Each oDr In dtTempoExiste.Rows
                                    ' Copies are stored with FK_EscolaAgrupamento = 0 and the
                                    ' level-group key. The first delete below relies on this to
                                    ' tell them apart from the old per-group rows. Single quotes
                                    ' in the time text are doubled so the literal stays valid.
                                    sqlAux = sqlAux & "INSERT INTO D_AnoLectivoTempoLectivo (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo, FK_EscolaAgrupamento, FK_EscolaAgrupamentoNivelEnsino) VALUES (" & CInt(oDr.Item("FK_AnoLectivo")) & ", " & CInt(oDr.Item("Tempo")) & ", '" & Replace(CStr(oDr.Item("HoraInicio")), "'", "''") & "', '" & Replace(CStr(oDr.Item("HoraTermo")), "'", "''") & "', 0, " & CInt(dtDados.Item("PK_EscolasAgrupamentoNivelEnsino")) & "); "
                                Next
                            Next

                            ' All inserts go as one batch. When no slot rows were found, nothing
                            ' is sent.
                            If sqlAux <> "" Then SQL.X(BdItem.Ident, sqlAux, 6000, New List(Of SqlClient.SqlParameter))

                            '---------------------------------
                            ' Actualizar Horário
                            '---------------------------------
                            sqlAux = ""
                            ' Schedule entries are remapped only when H_Horario exists and the
                            ' Inovar database can be reached. Otherwise the deletes below still
                            ' run and old slot keys stay in H_Horario.
                            If VerificaExisteTabela("H_Horario") AndAlso SQL.CanConnectTo(BdItem.Inovar) Then
                                sql2 = "SELECT H_Horario.FK_Tempo, H_Horario.PK_Horario, H_HorarioTurma.FK_Turma FROM H_Horario INNER JOIN H_HorarioTurma ON H_Horario.FK_HorarioTurma = H_HorarioTurma.PK_HorarioTurma"

                                For Each dtDados As DataRow In GetDataSet(SubsonicProviderHelpers.Ident, sql2).Tables(0).Rows
                                    ' The class row is read from the Inovar database to get its
                                    ' school and school year.
                                    strSql = "SELECT FK_Ano, FK_Escola FROM M_Turma WHERE PK_Turma = " & CInt(dtDados.Item("FK_Turma"))
                                    dtHorario = SQL.Q(BdItem.Inovar, strSql, SQL.EmptyParam)

                                    If dtHorario.Rows.Count = 0 Then
                                        Continue For
                                    End If

                                    ' This must run after the inserts above so that the new
                                    ' level-group slots exist. It must also run before the
                                    ' deletes, because the lookup reads the Tempo of the old slot
                                    ' key.
                                    idTempo = DaNovoIDTempoLectivo(CInt(dtHorario.Rows(0).Item("FK_Escola")), CInt(dtHorario.Rows(0).Item("FK_Ano")), CInt(dtDados.Item("FK_Tempo")))

                                    ' A class whose school year has no matching level-group slot
                                    ' keeps its old FK_Tempo.
                                    If idTempo = 0 Then
                                        Continue For
                                    End If

                                    sqlAux = sqlAux & "UPDATE H_Horario SET FK_Tempo = " & idTempo & " WHERE PK_Horario = " & CInt(dtDados.Item("PK_Horario")) & "; "
                                Next

                                If sqlAux <> "" Then SQL.X(BdItem.Ident, sqlAux, 6000, New List(Of SqlClient.SqlParameter))
                            End If

                            '---------------------------------
                            ' Elimina Dados Ok (Com erro Migração)
                            '---------------------------------
                            sql2 = "DELETE FROM D_AnoLectivoTempoLectivo WHERE FK_EscolaAgrupamento <> 0 AND FK_EscolaAgrupamentoNivelEnsino = 0 AND PK_AnoLectivoTempoLectivo > 15"
                            ' This removes the old per-group copies. Example: a row with group 3,
                            ' level 0 and key 20 is deleted, while the global rows (group 0, level
                            ' 0) survive this step.
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                            EliminaCampo("FK_EscolaAgrupamento", "D_AnoLectivoTempoLectivo")

                            '---------------------------------
                            ' Elimina Dados Ok (Com erro Migração)
                            '---------------------------------
                            sql2 = "DELETE FROM D_AnoLectivoTempoLectivo WHERE FK_EscolaAgrupamentoNivelEnsino = 0 AND PK_AnoLectivoTempoLectivo > 15"
                            ' This removes the remaining level-0 rows, global ones included. Any
                            ' level-0 row keyed 15 or lower survives both deletes.
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_AnoLectivo"
                    Select Case Campo
                        Case "PublicarNotas1P", "PublicarNotas2P", "PublicarNotas3P"
                            ' The three publish flags start at 0 on every existing school year.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_Professor"
                    Select Case Campo
                        Case "FK_Pessoal", "ProfessorExternoEscola"
                            ' Existing teacher rows get 0 in the new column.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_NomeAnoEscolar"
                    Select Case Campo
                        Case "NomeAbreviadoParaTurma"
                            ' Short labels are set by level key, and some by school-year key.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 'PRE' WHERE FK_NivelEnsino = 1; UPDATE " & Tabela & " SET " & Campo & " = '1º CICLO' WHERE FK_NivelEnsino = 2; "
                            ' Each pass labels one school-year key: i = 5 writes '5º ano' on key
                            ' 9, and i = 12 writes '12º ano' on key 16.
                            For i = 5 To 12
                                sql2 = sql2 & "UPDATE " & Tabela & " SET " & Campo & " = '" & i & "º ano' WHERE PK_NomeAnoEscolar = " & i + 4 & "; "
                            Next
                            ' The remaining short labels are set by fixed school-year keys or
                            ' level keys. Rows matching none of them keep whatever value the ALTER
                            ' left.
                            sql2 = sql2 & "UPDATE " & Tabela & " SET " & Campo & " = 'CEF 1A' WHERE PK_NomeAnoEscolar IN (18, 19); UPDATE " & Tabela & " SET " & Campo & " = 'CEF 1B' WHERE PK_NomeAnoEscolar = 20; UPDATE " & Tabela & " SET " & Campo & " = 'CEF 2' WHERE PK_NomeAnoEscolar IN (21, 22); UPDATE " & Tabela & " SET " & Campo & " = 'CEF 3' WHERE PK_NomeAnoEscolar = 23; UPDATE " & Tabela & " SET " & Campo & " = 'OP-I' WHERE FK_NivelEnsino = 6; UPDATE " & Tabela & " SET " & Campo & " = 'OP-II' WHERE FK_NivelEnsino = 11; UPDATE " & Tabela & " SET " & Campo & " = 'OP-III' WHERE FK_NivelEnsino = 12; UPDATE " & Tabela & " SET " & Campo & " = 'P-CIDSE' WHERE FK_NivelEnsino = 7; UPDATE " & Tabela & " SET " & Campo & " = 'P-CIDDOV' WHERE FK_NivelEnsino = 8; UPDATE " & Tabela & " SET " & Campo & " = 'P-CIDPP' WHERE FK_NivelEnsino = 9; UPDATE " & Tabela & " SET " & Campo & " = 'P-CIDOCUP' WHERE FK_NivelEnsino = 10 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case "NomeExtensoParaTurma"
                            ' Long labels are set per level key only. Levels not listed keep
                            ' whatever value the ALTER left.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 'Pré-Escolar' WHERE FK_NivelEnsino = 1; UPDATE " & Tabela & " SET " & Campo & " = '1º Ciclo' WHERE FK_NivelEnsino = 2; UPDATE " & Tabela & " SET " & Campo & " = '2º Ciclo' WHERE FK_NivelEnsino = 3; UPDATE " & Tabela & " SET " & Campo & " = '3º Ciclo' WHERE FK_NivelEnsino = 4; UPDATE " & Tabela & " SET " & Campo & " = 'Ensino Secundário' WHERE FK_NivelEnsino = 5; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Oportunidade I' WHERE FK_NivelEnsino = 6; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Oportunidade II' WHERE FK_NivelEnsino = 11; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Oportunidade III' WHERE FK_NivelEnsino = 12; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Cidadania-Sócio Educativo' WHERE FK_NivelEnsino = 7; UPDATE " & Tabela & " SET " & Campo & " = 'Cidadania-Subprograma Despiste e Orientação Vocacional' WHERE FK_NivelEnsino = 8; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Cidadania-Pré Profissionalização' WHERE FK_NivelEnsino = 9; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Cidadania-Ocupacional' WHERE FK_NivelEnsino = 10; UPDATE " & Tabela & " SET " & Campo & " = 'Programa Oportunidade Profissionalizante' WHERE FK_NivelEnsino = 13; UPDATE " & Tabela & " SET " & Campo & " = 'Curso de Educação e Formação Tipo 1A' WHERE FK_NivelEnsino = 14; UPDATE " & Tabela & " SET " & Campo & " = 'Curso de Educação e Formação Tipo 1B' WHERE FK_NivelEnsino = 15; UPDATE " & Tabela & " SET " & Campo & " = 'Curso de Educação e Formação Tipo 2' WHERE FK_NivelEnsino = 16; UPDATE " & Tabela & " SET " & Campo & " = 'Curso de Educação e Formação Tipo 3' WHERE FK_NivelEnsino = 17; "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_Configuracao"
                    Select Case Campo
                        ' These configuration switches start at 1 on every existing configuration
                        ' row.
                        Case "SumariosObrigatoriosFaltas", "DTPodeApagarFaltasDiscMaterial", "TotalAulasFaltasPorPeriodo"
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case "UsaSige2", "UsaSige3", "ImpPautaAvaliacaoPorPeriodo"
                            ' These switches start at 0.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_EscolasAgrupamento"
                    Select Case Campo
                        Case "NumMinutosUmTempoLectivo"
                            ' Every existing group starts with 45 in this column.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 45 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_EscolasAgrupamentoNivelEnsino"
                    Select Case Campo
                        Case "Oferecido"
                            ' Every existing level-group row is marked with 1.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case "D_Escola"
                    Select Case Campo
                        Case "NISS", "NCGA"
                            ' Both identifiers start as empty text rather than the value the ALTER
                            ' left.
                            sql2 = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                            SQL.X(BdItem.Ident, sql2, SQL.EmptyParam)

                        Case Else

                    End Select

                Case Else

            End Select

            ' True is returned whether or not a data step matched.
            Return True
        End If

        ' The column already exists, so no data is touched.
        Return False
    End Function

    ''' <summary>
    ''' Finds the new slot that replaces an old one. It keeps the same Tempo number and looks in the
    ''' level-group whose FK_EscolaAgrupamento equals fkEscola and whose level is the level of
    ''' school year fkAno. Example: old slot with Tempo 3 and a year at level 4 gives the first slot
    ''' with Tempo 3 under that level-group. It returns 0 when nothing matches, including when the
    ''' old key no longer exists.
    ''' </summary>
    Private Function DaNovoIDTempoLectivo(fkEscola As Integer, fkAno As Integer, idTempoLectivoAntigo As Integer) As Integer
        Dim sql As String
        sql = "SELECT D_AnoLectivoTempoLectivo.PK_AnoLectivoTempoLectivo "
        sql = sql & "FROM D_AnoLectivoTempoLectivo INNER JOIN D_EscolasAgrupamentoNivelEnsino ON D_AnoLectivoTempoLectivo.FK_EscolaAgrupamentoNivelEnsino = D_EscolasAgrupamentoNivelEnsino.PK_EscolasAgrupamentoNivelEnsino "
        sql = sql & "WHERE (D_EscolasAgrupamentoNivelEnsino.FK_EscolaAgrupamento = " & fkEscola & ") AND (D_EscolasAgrupamentoNivelEnsino.FK_NivelEnsino = (SELECT FK_NivelEnsino FROM D_NomeAnoEscolar WHERE PK_NomeAnoEscolar = " & fkAno & ")) AND (D_AnoLectivoTempoLectivo.Tempo = (SELECT Tempo FROM D_AnoLectivoTempoLectivo WHERE PK_AnoLectivoTempoLectivo = " & idTempoLectivoAntigo & "))"

        Dim dtTempoLectivo As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Ident, sql).Tables(0)

        If dtTempoLectivo.Rows.Count = 0 Then
            Return 0
        Else
            Return CInt(dtTempoLectivo.Rows(0).Item("PK_AnoLectivoTempoLectivo"))
        End If
    End Function

    ''' <summary>
    ''' The first loop stamps each school year's slots with the first group whose FK_EscolaSede is
    ''' that year's school. The second loop copies those stamped slots to every group with
    ''' FK_EscolaSede = 0, so it depends on the first loop having finished.
    ''' </summary>
    Private Sub InsereTemposLectivosAgrupamentos()
        Dim sql As String = ""
        Dim idEscola As Integer = 0
        Dim idAgrupamentoPai As Integer = 0
        ' The group found for each year here is the one whose slots the second loop copies.
        Dim agrupamentoPaiDoAno As New Dictionary(Of Integer, Integer)

        '---------------------------------
        ' Criar Tempos Lectivos em PAI
        '---------------------------------
        sql = "SELECT * FROM D_AnoLectivo"
        Dim dsAnosLectivos As DataSet = GetDataSet(SubsonicProviderHelpers.Ident, sql)
        For Each dtDadosAno As DataRow In dsAnosLectivos.Tables(0).Rows
            idEscola = CInt(dtDadosAno.Item("FK_Escola"))
            Dim idAnoLetivo As Integer = CInt(dtDadosAno.Item("PK_AnoLectivo"))

            Dim sql2 As String = "SELECT PK_EscolaAgrupamento FROM D_EscolasAgrupamento WHERE (FK_EscolaSede = " & idEscola & ")"
            Dim dsAgrupamento As DataSet = GetDataSet(SubsonicProviderHelpers.Ident, sql2)

            If Not dsAgrupamento.Tables(0).Rows.Count = 0 Then
                ' When several groups share the school as their seat, only the first row returned
                ' is used.
                idAgrupamentoPai = CInt(dsAgrupamento.Tables(0).Rows(0).Item(0))
                agrupamentoPaiDoAno(idAnoLetivo) = idAgrupamentoPai

                Dim sql3 As String = "UPDATE D_AnoLectivoTempoLectivo SET FK_EscolaAgrupamento = " & idAgrupamentoPai & " WHERE (FK_AnoLectivo = " & idAnoLetivo & ")"
                ExecuteSQL(SubsonicProviderHelpers.Ident, sql3, 0)
            End If
        Next

        For Each dtDadosAno As DataRow In dsAnosLectivos.Tables(0).Rows
            Dim idAnoLetivo As Integer = CInt(dtDadosAno.Item("PK_AnoLectivo"))
            idEscola = CInt(dtDadosAno.Item("FK_Escola"))
            ' Years with no parent group were never stamped, so they are skipped and get no
            ' copies.
            If Not agrupamentoPaiDoAno.TryGetValue(idAnoLetivo, idAgrupamentoPai) Then Continue For

            ' The same query runs once per year and yields the same list of groups each time.
            Dim sql2 As String = "SELECT PK_EscolaAgrupamento FROM D_EscolasAgrupamento WHERE (FK_EscolaSede = 0)"
            Dim dsAgrupamento As DataSet = GetDataSet(SubsonicProviderHelpers.Ident, sql2)

            For Each dtDados As DataRow In dsAgrupamento.Tables(0).Rows
                sql = ""
                ' The INSERT has no column list, so the table's writable columns must be, in
                ' order, FK_AnoLectivo, Tempo, HoraInicio, HoraTermo and FK_EscolaAgrupamento.
                sql = "INSERT INTO D_AnoLectivoTempoLectivo "
                sql &= "SELECT D_AnoLectivoTempoLectivo.FK_AnoLectivo, D_AnoLectivoTempoLectivo.Tempo, D_AnoLectivoTempoLectivo.HoraInicio, D_AnoLectivoTempoLectivo.HoraTermo,  " & dtDados.Item("PK_EscolaAgrupamento") & " AS FK_EscolaAgrupamento "
                sql = sql & "FROM D_AnoLectivoTempoLectivo INNER JOIN D_AnoLectivo ON D_AnoLectivoTempoLectivo.FK_AnoLectivo = D_AnoLectivo.PK_AnoLectivo "
                ' Only rows stamped with the parent group are read. Copies made for other groups
                ' carry a different key, so they are never copied again.
                sql = sql & "WHERE (D_AnoLectivo.PK_AnoLectivo = " & idAnoLetivo & ") AND (D_AnoLectivo.FK_Escola = " & idEscola & ") AND (D_AnoLectivoTempoLectivo.FK_EscolaAgrupamento = " & idAgrupamentoPai & ")"

                ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The rename runs only when the old column exists and the new one does not, so repeating the
    ''' call changes nothing. sp_rename with 'COLUMN' expects the object name as table.column.
    ''' </summary>
    Private Sub AlteraNomeCampoNaTabela(tabela As String, campoAntigo As String, campoNovo As String)
        If VerificaExisteCampoTabela(tabela, campoAntigo) AndAlso Not VerificaExisteCampoTabela(tabela, campoNovo) Then
            SQL.X(SubsonicProviderHelpers.Ident,
                "EXEC sp_rename @ObjName, @NewName, 'COLUMN'",
                SQL.Parameter(Of String)("ObjName", tabela & "." & campoAntigo),
                SQL.Parameter(Of String)("NewName", campoNovo)
            )
        End If
    End Sub

    ''' <summary>
    ''' Inserts a school row with every text field empty when no row with key 1 exists. The IF NOT
    ''' EXISTS check lets this run more than once, and the key value comes from the table, since it
    ''' is not supplied.
    ''' </summary>
    Private Sub CriaCampoEscola()
        Dim sql As String
        sql = "IF NOT EXISTS (SELECT Pk_Escola FROM D_Escola WHERE Pk_Escola = 1) INSERT INTO D_Escola "
        sql = sql & " (CodCliente, CodigoEscola, Email, Fax, Morada, Nib, NomeEscola, NomeImpressao, NomeOrgaoGestao, NomeServicosAdm, NumAlvara, ObsPortaria, PortariaEscola, SexoOrgaoGestao, SexoServicosAdm, Telefone, Telemovel)"
        sql = sql & " VALUES ('', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')"

        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
    End Sub
#End Region
#End Region


#Region " PARTIAL 11  "

    '-------------------------------------------- 
    'Write an entry to the event log.   
    'EventLogEntryType (Information, FailureAudit, SuccessAudit, Warning, Error.)   
    '--------------------------------------------  
    Private Function WriteToEventLog(Entry As String,
                                 Optional AppName As String = "VB.NET Application",
                                 Optional EventType As System.Diagnostics.EventLogEntryType = EventLogEntryType.Error,
                                 Optional LogName As String = "Application") As Boolean
        ' Any exception, such as lacking rights to create the source, gives False. The Finally
        ' block disposes the log object on both paths.
        Dim objEventLog As New EventLog
        Try
            'Register the App as an Event Source  
            If Not EventLog.SourceExists(AppName) Then
                ' A new source is registered under LogName before the first write to it.
                EventLog.CreateEventSource(AppName, LogName)
            End If
            objEventLog.Source = AppName
            'WriteEntry is overloaded; this is one  
            'of 10 ways to call it  
            objEventLog.WriteEntry(Entry, EventType)
            Return True
        Catch Ex As Exception
            Return False
        Finally
            objEventLog.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds two messages from the same text. The detailed one goes to the event log under the
    ''' DAL_IDENT source, and its result is ignored. The other, with a blank line before the error
    ''' text, is added to ListaErrosActualizacaoWeb.
    ''' </summary>
    Private Sub EscreveLogErro(Tipo As String, Erro As String)
        Dim LogMsg As String = ""
        Dim LogMsgWeb As String = ""

        ' Detalhe
        LogMsg = Date.Now() & " // " & Tipo & " // " & Erro

        ' Menos Detalhe
        LogMsgWeb = Date.Now() & " » IDENT - " & Tipo & vbCrLf & vbCrLf & Erro

        WriteToEventLog(LogMsg, "DAL_IDENT", EventLogEntryType.Error, "Application")
        Me.ListaErrosActualizacaoWeb.Add(LogMsgWeb)
    End Sub

    ''' <summary>
    ''' Dots are stripped before the cast, so "1.2.3" is read as 123 and the highest such number
    ''' wins. Because it is an aggregate, the query returns one row even with no versions; the CASE
    ''' then gives 0.
    ''' </summary>
    Private Function DaVersaoBaseDados(IDEscola As Integer) As Integer
        Dim Sql As String = ""
        Dim DsDetalhes As New DataSet

        Sql = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        Sql &= "FROM D_Versao "
        Sql &= "WHERE (FK_Escola = " & IDEscola & ") "

        DsDetalhes = GetDataSet(SubsonicProviderHelpers.Ident, Sql)

        If DsDetalhes.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return CInt(DsDetalhes.Tables(0).Rows(0).Item(0))
        End If
    End Function

    ''' <summary>
    ''' Parses with the current culture. Invalid text gives 0, so "abc" and "0" return the same
    ''' value.
    ''' </summary>
    Private Function CDouble(Valor As String) As Double
        Dim ValorDecimal As Double
        If Double.TryParse(Valor, ValorDecimal) = False Then
            Return 0
        Else
            Return ValorDecimal
        End If
    End Function

    ''' <summary>
    ''' ExecuteScalar takes the first column of the first row. When several school years are active,
    ''' the first one the server returns is used; when none is active, the result is 0.
    ''' </summary>
    Private Function Get_AnoLectivoActivo() As Integer
        'Devolve o ID do ano activo, por exemplo: 2019
        Dim retorno As Integer
        Dim sql As String

        sql = "SELECT Ano FROM D_AnoLectivo WHERE Activo <> 0"

        retorno = ExecuteSQLScalar(SubsonicProviderHelpers.Ident, sql, 0)

        Return retorno
    End Function

#Region " Executar SQLs / Dataset "
    ''' <summary>
    ''' Blank or whitespace-only queries return Nothing. Callers index Tables(0) directly, so they
    ''' must pass a real query. Fill opens and closes the connection itself.
    ''' </summary>
    Private Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
        If Trim(query) = "" Then
            Return Nothing
        End If

        Using result As New DataSet()
            Using dataAdapter As New SqlClient.SqlDataAdapter(query, connectionString)
                dataAdapter.Fill(result)
                Return result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns 0 for a blank query, because Nothing converts to 0 for an Integer result. A timeout
    ''' of 0 or less leaves the command's default timeout in place.
    ''' </summary>
    Private Function ExecuteSQLScalar(ByVal connectionString As String, ByVal query As String, Optional ByVal timeOut As Integer = 0) As Integer
        If Trim(query) = "" Then
            Return Nothing
        End If

        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmd As New SqlClient.SqlCommand(query, cn)
                If timeOut > 0 Then cmd.CommandTimeout = timeOut
                cn.Open()

                ' When the query returns no rows, ExecuteScalar gives Nothing and CInt turns it
                ' into 0.
                Return CInt(cmd.ExecuteScalar)
            End Using
        End Using
    End Function
#End Region

    ''' <summary>
    ''' Null and DBNull both give defaultValue. Any other value is converted with
    ''' Convert.ChangeType, so TryGetValue("5", 0) returns 5, while text that cannot be converted
    ''' throws.
    ''' </summary>
    Private Function TryGetValue(Of T)(value As Object, defaultValue As T) As T
        If (value Is Nothing OrElse value Is DBNull.Value) Then
            Return defaultValue
        Else
            Return CType(Convert.ChangeType(value, GetType(T)), T)
        End If
    End Function


#End Region
End Class
End Namespace
