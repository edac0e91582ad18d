' Brings a school's database schema and course catalogue up to a fixed release, one dated step per
' call to Actualiza. Actualiza turns the highest version recorded for the school in D_VersaoProfij
' into an integer and compares it with the release. It then runs the step whose constructor date
' exactly equals the date passed in. Each step creates tables or columns, inserts or renumbers
' courses, adds curricular matrix rows and per-year distribution rows, and records its own version
' string last. Most writes go through helpers that first check INFORMATION_SCHEMA or existing
' rows, so repeating a step mostly adds nothing. Errors go to the Windows event log and into a
' list that Actualiza returns.
Imports SubSonic
Imports System
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers
Imports InovarMais.Core
Imports InovarMais.Core.SQL

Namespace LorroTix.DalProfij
    Public Class ActualizacaoService

        ''' <summary>
        ''' School key for the current run. Actualiza sets it first, and GravaVersao,
        ''' VerificaVersaoJaExiste and every distribution insert read it instead of taking a
        ''' parameter. It stays 0 until Actualiza has run, so the public course methods, called on
        ''' their own, would write distribution rows with FK_Escola 0.
        ''' </summary>
        Private fkEscola As Integer
        ''' <summary>
        ''' Messages collected by EscreveLogErro. Actualiza replaces the list at the start of every
        ''' call and returns it, so the caller sees only the errors logged during that call, and an
        ''' empty list means nothing reached a logging point.
        ''' </summary>
        Private ListaErrosActualizacaoWeb As List(Of String) = New List(Of String)
        ''' <summary>
        ''' Step dates, filled once by the constructor. The entry at position n selects the step
        ''' whose version string is "2011." plus n+1 in two digits: index 0 is "2011.01", index 9 is
        ''' "2011.10" and index 18 is "2011.19".
        ''' </summary>
        Dim _Datas As New List(Of DateTime)
        ''' <summary>
        ''' Highest version read for a school, in its dotless integer form (201118 for "2011.18"). 0
        ''' means either not yet read or nothing recorded; the code does not tell the two apart.
        ''' </summary>
        Dim _VersaoBaseDados As Integer
        ''' <summary>
        ''' Returns the cached value without querying, so it reads 0 until a call to Actualiza has
        ''' gone through DaVersaoBD.
        ''' </summary>
        Public ReadOnly Property VersaoBaseDados() As Integer
            Get
                Return _VersaoBaseDados
            End Get
        End Property


        ''' <summary>
        ''' Returns the constructor's list itself, not a copy. Callers take an element from it to
        ''' pass to Actualiza, because Actualiza matches dates exactly to the tick, time of day
        ''' included.
        ''' </summary>
        Public ReadOnly Property Datas() As List(Of DateTime)
            Get
                Return _Datas
            End Get
        End Property
        ''' <summary>
        ''' Queries only while the cache holds 0. A school with no recorded versions is therefore
        ''' queried on every call. Once a non-zero value is stored, it is returned for the rest of
        ''' the instance's life, whatever idEscola later calls pass, so one instance serves one
        ''' school's version.
        ''' </summary>
        Private Function DaVersaoBD(ByVal idEscola As Integer) As Integer

            If VersaoBaseDados = 0 Then
                _VersaoBaseDados = DaVersaoBaseDados(idEscola)
            End If


            Return _VersaoBaseDados

        End Function
        Private Function DaVersaoBD() As Integer
            Return DaVersaoBaseDados(fkEscola)
        End Function
        ''' <summary>
        ''' Writes two texts in different formats. The event log gets a one-line "time // type //
        ''' message" entry under the fixed source Alunos_Site. The returned list gets a multi-line
        ''' text with a fixed label and the type as a heading, then a blank line, then the message.
        ''' The event-log result is ignored, so a logging failure never stops the list entry.
        ''' </summary>
        Private Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)

            Dim stringDeLog = ""
            ' Date.Now is turned into text by VB string conversion, which uses the current
            ' culture, so the timestamp layout depends on the machine's regional settings.
            stringDeLog = Date.Now & " // " & Tipo & " // " & Erro

            Dim ErroText As String = Date.Now & " » INOVAR PROFIJ - " & Tipo & vbNewLine & vbNewLine & Erro

            ' Devemos obter o nome da aplicação,
            ' Windows XP parece que faz isso automaticamente
            WriteToEventLog(stringDeLog, "Alunos_Site")

            ListaErrosActualizacaoWeb.Add(ErroText)

        End Sub
        ''' <summary>
        ''' Writes one entry to a Windows event log. If the source is not yet known on this machine,
        ''' it first registers the source under LogName. Any exception is swallowed and reported
        ''' only as a False return, for example when the process lacks the rights to create a
        ''' source. The EventLog object is disposed on every path through the Finally block.
        ''' </summary>
        Private Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "VB.NET Application", Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, Optional ByVal LogName As String = "Application") As Boolean

            Dim objEventLog As New EventLog
            Try
                ' Registar a aplicação no log
                ' Provavelmente será necessário executar este passo 
                ' Como administrador local ao menos uma vez
                If Not EventLog.SourceExists(AppName) Then EventLog.CreateEventSource(AppName, LogName)

                ' Definir a fonte da clausula event
                objEventLog.Source = AppName

                ' Escrever as linhas no ficheiro
                objEventLog.WriteEntry(Entry, EventType)
                Return True

            Catch Ex As Exception
                Return False

            Finally
                objEventLog.Dispose()
            End Try

        End Function
        ''' <summary>
        ''' Strips the dots from each stored version and takes the maximum as an integer. "2011.09"
        ''' and "2011.10" become 201109 and 201110, and the latter wins. The CASE returns 0 for a
        ''' school with no rows. The ordering holds only while every version keeps the same
        ''' "yyyy.nn" shape, with a two-digit part after the dot.
        ''' </summary>
        Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer
            Dim query = ""
            Dim TDS As DataSet = New DataSet

            ' CAST raises an error if any stored version for the school has characters other than
            ' digits once its dots are removed. That error reaches Actualiza's Catch, and no step
            ' runs for that call.
            query = " SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
            query &= " FROM D_VersaoProfij"
            ' IDEscola is an Integer, so the concatenated text is only digits, with an optional
            ' minus sign.
            query &= " WHERE (FK_Escola = " & IDEscola & ") "

            TDS = GetDataSet(Basico, query)
            If TDS.Tables(0).Rows.Count = 0 Then
                Return 0
            Else
                ' CInt converts the single aggregate cell. The CASE above keeps the cell from
                ' being DBNull when the school has no versions.
                Return CInt(TDS.Tables(0).Rows(0).Item(0))
            End If

        End Function
        ''' <summary>
        ''' Set per instance once D_VersaoProfij is confirmed to exist, so later Actualiza calls on
        ''' the same instance skip the catalogue lookups in CriaTabelaVersao.
        ''' </summary>
        Private _existeTabelaVersao As Boolean = False
        ''' <summary>
        ''' The flag comes from a fresh existence check rather than being set to True. CriaTabela
        ''' logs and swallows its own errors, so if creation failed, the flag stays False and the
        ''' next call tries again.
        ''' </summary>
        Private Sub CriaTabelaVersao()

            If _existeTabelaVersao Then Return

            CriaTabela("D_VersaoProfij")
            ' Runs after CriaTabela even if the table already existed, because CriaTabela returns
            ' without saying whether it created anything.
            _existeTabelaVersao = VerificaExisteTabela("D_VersaoProfij")

        End Sub
        ''' <summary>
        ''' Envia como parametro a data da actualização
        ''' </summary>
        Public Function Actualiza(ByVal IDEscola As Integer, ByVal data As Date) As List(Of String)

            ' Starts a new list on every call, so the returned list never carries errors from an
            ' earlier call on the same instance.
            ListaErrosActualizacaoWeb = New List(Of String)


            ' Any exception from the version check or from the chosen step ends up in the single
            ' Catch, is logged as "Actualização Geral" and ends the call. Each step records its
            ' version as its last statement, so a step that throws part-way leaves its version
            ' unrecorded and can run again on a later call with the same date.
            Try
                ' Stored before anything else, because the version lookups and all distribution
                ' inserts read this field rather than a parameter.
                fkEscola = IDEscola

                ' Must run before DaVersaoBD and VerificaVersaoJaExiste, whose queries read
                ' D_VersaoProfij and would fail on a database that lacks it.
                CriaTabelaVersao()

                Dim VersaoRelease = "2011.19"
                ' Removing the dot gives 201119, the same dotless form DaVersaoBaseDados produces,
                ' so the release and the stored maximum compare as plain integers.
                Dim VersaoRe As Integer = CInt(VersaoRelease.Replace(".", ""))
                ' Goes through the per-instance cache described at DaVersaoBD, so a second call on
                ' the same instance reuses the first value read.
                Dim VersaoBD = DaVersaoBD(IDEscola)

                ' Example: a school whose highest recorded version is "2011.19" gives 201119,
                ' which is not below the release, so no step runs and the empty list comes back.
                ' At "2011.18" (201118) the call goes on to the date match. The gate only checks
                ' the release; it does not choose which step runs.
                If VersaoRe <= VersaoBD Then
                    Return ListaErrosActualizacaoWeb
                End If

                ' Select Case True runs the first Case whose expression is True, so at most one
                ' step runs per call, chosen by the date alone. A date that matches no entry, even
                ' by a second or a time of day, runs nothing and returns an empty list. The inner
                ' VerificaVersaoJaExiste check makes a repeated date do nothing once its version
                ' is recorded for the school.
                Select Case True

                    ' Steps follow list order: entry 0 runs the first step and records "2011.01",
                    ' and each later entry records the next number. A new step needs a constructor
                    ' date appended at the end, a Case here with the next version string, and the
                    ' release string above raised to match, or the gate stops it before the match.
                    Case System.DateTime.Equals(data, Datas(0))
                        If Not VerificaVersaoJaExiste("2011.01") Then
                            Actualiza06_08_2011_09_10_00()
                        End If
                    Case System.DateTime.Equals(data, Datas(1))
                        If Not VerificaVersaoJaExiste("2011.02") Then
                            Actualiza07_09_2011()
                        End If
                    Case System.DateTime.Equals(data, Datas(2))
                        If Not VerificaVersaoJaExiste("2011.03") Then
                            Actualiza08_09_2011()
                        End If
                    Case System.DateTime.Equals(data, Datas(3))
                        If Not VerificaVersaoJaExiste("2011.04") Then
                            Actualiza28_09_2011()
                        End If
                    Case System.DateTime.Equals(data, Datas(4))
                        If Not VerificaVersaoJaExiste("2011.05") Then
                            Actualiza28_10_2011()
                        End If
                    Case System.DateTime.Equals(data, Datas(5))
                        If Not VerificaVersaoJaExiste("2011.06") Then
                            Actualiza25_01_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(6))
                        If Not VerificaVersaoJaExiste("2011.07") Then
                            Actualiza18_05_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(7))
                        If Not VerificaVersaoJaExiste("2011.08") Then
                            Actualiza23_06_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(8))
                        If Not VerificaVersaoJaExiste("2011.09") Then
                            Actualiza11_07_2012()
                        End If
                    ' The version strings go on as ".10", ".11" and so on, not ".1". This keeps
                    ' every stored value at six digits once the dot is removed, which the integer
                    ' comparison in DaVersaoBaseDados relies on.
                    Case System.DateTime.Equals(data, Datas(9))
                        If Not VerificaVersaoJaExiste("2011.10") Then
                            Actualiza16_07_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(10))
                        If Not VerificaVersaoJaExiste("2011.11") Then
                            Actualiza25_07_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(11))
                        If Not VerificaVersaoJaExiste("2011.12") Then
                            Actualiza26_07_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(12))
                        If Not VerificaVersaoJaExiste("2011.13") Then
                            Actualiza31_07_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(13))
                        If Not VerificaVersaoJaExiste("2011.14") Then
                            Actualiza02_08_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(14))
                        If Not VerificaVersaoJaExiste("2011.15") Then
                            Actualiza23_10_2012()
                        End If
                    Case System.DateTime.Equals(data, Datas(15))
                        If Not VerificaVersaoJaExiste("2011.16") Then
                            Actualiza03_01_2013()
                        End If
                    Case System.DateTime.Equals(data, Datas(16))
                        If Not VerificaVersaoJaExiste("2011.17") Then
                            Actualiza30_07_2013()
                        End If
                    Case System.DateTime.Equals(data, Datas(17))
                        If Not VerificaVersaoJaExiste("2011.18") Then
                            Actualiza21_08_2013()
                        End If
                    ' The last step records "2011.19", equal to the release. Once it succeeds,
                    ' every later call for this school stops at the gate above.
                    Case System.DateTime.Equals(data, Datas(18))
                        If Not VerificaVersaoJaExiste("2011.19") Then
                            Actualiza02_09_2013()
                        End If

                End Select

            Catch Ex As Exception
                ' Only the message is kept; the exception type, stack trace and inner exceptions
                ' are dropped. Nothing in this class wraps a step in a transaction, so whatever
                ' the step wrote before the exception stays in the database.
                EscreveLogErro("Actualização Geral", Ex.Message)
            End Try

            ' The Catch does not rethrow, so callers learn about failures only through the
            ' returned list.
            Return ListaErrosActualizacaoWeb


        End Function
        ''' <summary>
        ''' Records a version for the current school. Returns False and inserts nothing when the
        ''' lookup finds a row with this Versao for this school, and True after inserting.
        ''' </summary>
        Private Function GravaVersao(ByVal Versao As String) As Boolean

            ' fkEscola is an Integer concatenated into the text, while the version string travels
            ' as the named parameter @Versao.
            Dim query As String = "SELECT Versao FROM D_VersaoProfij WHERE FK_Escola = " & fkEscola & " AND Versao = @Versao"
            Dim Tabela = Q(Basico, query, Parameter("Versao", Versao))

            If Tabela.Rows.Count > 0 Then Return False

            ' Both audit user columns are stored as empty strings, and both audit dates come from
            ' the server clock through GETDATE().
            query = "INSERT INTO D_VersaoProfij (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkEscola & ", @Versao, GETDATE(), '', GETDATE(), '' )"

            X(Basico, query, Parameter("Versao", Versao))

            Return True

        End Function
        ''' <summary>
        ''' Fills the step dates in step order. Their positions, not their values, tie each date to
        ''' a Case in Actualiza. New dates must go at the end, and no entry may be removed or moved,
        ''' or every later Case would pick a different date. Only the first entry carries a time of
        ''' day (09:10:00); callers must pass that exact time for the first step to match.
        ''' </summary>
        Public Sub New()
            'Especificar aqui as datas das actualizações:

            _Datas.Add(New DateTime(2011, 8, 6, 9, 10, 0))
            _Datas.Add(New DateTime(2011, 9, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 9, 8, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 9, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 10, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 1, 25, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 18, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 6, 23, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 11, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 25, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 31, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 8, 2, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 10, 23, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 30, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 8, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 9, 2, 0, 0, 0))

        End Sub
        ''' <summary>
        ''' First step. It creates the module tables, then the courses of
        ''' CriarCursoProfijNivel2Tipo2 with their matrix rows, then the summary and absence tables,
        ''' and records "2011.01" last.
        ''' </summary>
        Private Sub Actualiza06_08_2011_09_10_00()

            Dim Versao = "2011.01"
            ' Stops this first step when its version is already found for this school, on top of
            ' the per-school check made in Actualiza.
            If VerificaVersaoJaExiste(Versao) Then Exit Sub

            ' CriaTabela skips any table that already exists and logs and swallows creation
            ' errors. The step therefore still reaches GravaVersao when one table could not be
            ' created, and it will not run again for this school once "2011.01" is recorded.
            CriaTabela("C_MatrizModular")
            CriaTabela("C_DistribuicaoModular")
            CriaTabela("M_OfertaModular")
            CriaTabela("M_OfertaTurnoModulo")
            CriaTabela("M_OfertaModuloProfessor")
            CriaTabela("M_LinhaMatriculaModulo")
            CriaTabela("M_LinhaMatriculaNotasModulo")
            ' The course inserts write to C_Curso, C_MatrizCurricular and
            ' C_DistribuicaoCurricular, none of which CriaTabela creates. Those tables must
            ' already exist, or the exception ends this step before its version is recorded.
            CriarCursoProfijNivel2Tipo2()
            CriaTabela("DocumentosSumariosModulos")
            CriaTabela("P_ProfessorSumarioModulo")
            CriaTabela("M_MatriculaFaltaModulo")
            ' Recorded last, so an exception thrown by the course inserts above leaves "2011.01"
            ' unrecorded and the step runs again on the next call with its date.
            GravaVersao("2011.01")

        End Sub
        ''' <summary>
        ''' Creates P_SumarioApagadoModulos. Step 2011.15 later adds HoraInicio and HoraTermo to it
        ''' and fills them in.
        ''' </summary>
        Private Sub Actualiza07_09_2011()
            CriaTabela("P_SumarioApagadoModulos")
            GravaVersao("2011.02")
        End Sub
        ''' <summary>
        ''' Creates the level-20 courses with codes 254 to 260 and their matrix rows, then links the
        ''' type-2 evaluation table to levels 18 to 21, and records "2011.03".
        ''' </summary>
        Private Sub Actualiza08_09_2011()
            CriaCursosProfijNivel2Tipo3()
            CriaAvaliacoesNiveisProfij()
            GravaVersao("2011.03")
        End Sub
        ''' <summary>
        ''' Creates five module tables through CriaTabela. Two of them,
        ''' M_MatriculaComportamentoAlunoModulo and P_ProfessorAgendaModulo, get time columns in
        ''' step 2011.16.
        ''' </summary>
        Private Sub Actualiza28_09_2011()

            CriaTabela("M_MatriculaComportamentoAlunoModulo")
            CriaTabela("M_EstatutoAlunoMedidasCorrectivasModulo")
            CriaTabela("M_EstatutoAlunoProvasRecuperacaoModulo")
            CriaTabela("M_MatriculaRegistoAvaliacaoModulo")
            CriaTabela("P_ProfessorAgendaModulo")
            GravaVersao("2011.04")


        End Sub
        ''' <summary>
        ''' Creates eight tables. Each name must match a Case in CriaTabela exactly, because an
        ''' unknown name falls into Case Else, where nothing is created and nothing is logged.
        ''' </summary>
        Private Sub Actualiza28_10_2011()

            CriaTabela("P_PrevistasDadasProfij")
            CriaTabela("P_PrevistasDadasIntercalaresProfij")
            CriaTabela("C_ParametroCurriculoModulo")
            CriaTabela("C_AreaParametroCurriculoModulo")
            CriaTabela("P_ProfessorSintesesModulos")
            CriaTabela("P_ProfessorSintesesDominiosAvaliacaoIntercalarModulos")
            CriaTabela("P_ProfessorSintesesDominiosAvaliacaoModulos")
            CriaTabela("P_ProfessorSintesesAvaliacaoModulo")
            GravaVersao("2011.05")

        End Sub


        ''' <summary>
        ''' Adds a FLOAT column MaximoFaltas to M_OfertaModular. CriaCampo returns without change if
        ''' the column already exists.
        ''' </summary>
        Private Sub Actualiza25_01_2012()
            CriaCampo("MaximoFaltas", "M_OfertaModular", "FLOAT")
            GravaVersao("2011.06")

        End Sub
        ''' <summary>
        ''' The tables come first because the CriaCampo calls below issue ALTER TABLE against
        ''' A_HabilitacoesProfij. The column checks mean a repeat of this step adds no column twice.
        ''' </summary>
        Private Sub Actualiza18_05_2012()
            CriaTabela("A_HabilitacoesProfij")
            CriaTabela("A_LinhaHabilitacaoDisciplina")
            CriaTabela("A_LinhaHabilitacaoModulo")
            CriaTabela("D_ConfiguracaoDiplomaProfij")
            ' The type text is passed whole, nullability included, so these five columns are
            ' created nullable and existing rows need no values.
            CriaCampo("NumeroDiploma", "A_HabilitacoesProfij", "VARCHAR(100) NULL")
            CriaCampo("Serie1", "A_HabilitacoesProfij", "VARCHAR(100) NULL")
            CriaCampo("Serie2", "A_HabilitacoesProfij", "VARCHAR(100) NULL")
            CriaCampo("Folha", "A_HabilitacoesProfij", "VARCHAR(100) NULL")
            CriaCampo("DataDeConclusao", "A_HabilitacoesProfij", "DATETIME  NULL")
            GravaVersao("2011.07")
        End Sub
        ''' <summary>
        ''' Adds five nullable FLOAT columns to A_HabilitacoesProfij, then creates
        ''' C_MediaAnoComponenteProfij.
        ''' </summary>
        Private Sub Actualiza23_06_2012()
            CriaCampo("Media", "A_HabilitacoesProfij", "Float NULL")
            CriaCampo("MediaAno1", "A_HabilitacoesProfij", "Float NULL")
            CriaCampo("MediaAno2", "A_HabilitacoesProfij", "Float NULL")
            CriaCampo("MediaAno3", "A_HabilitacoesProfij", "Float NULL")
            CriaCampo("PAF", "A_HabilitacoesProfij", "Float NULL")
            CriaTabela("C_MediaAnoComponenteProfij")
            GravaVersao("2011.08")
        End Sub
        ''' <summary>
        ''' Adds DataPAF beside the PAF column that the previous step created.
        ''' </summary>
        Private Sub Actualiza11_07_2012()
            CriaCampo("DataPAF", "A_HabilitacoesProfij", "Datetime NULL")
            GravaVersao("2011.09")
        End Sub
        ''' <summary>
        ''' Creates both certificate layout tables. Apart from the key and the audit columns, every
        ''' column is a nullable Decimal.
        ''' </summary>
        Private Sub Actualiza16_07_2012()
            CriaTabela("D_ConfiguracaoCertificadoProfijFolha1")
            CriaTabela("D_ConfiguracaoCertificadoProfijFolha2")
            GravaVersao("2011.10")
        End Sub
        ''' <summary>
        ''' Order matters. The existing courses 245 to 260 are adjusted first, then courses 275 to
        ''' 280 are created. Disciplines 382 and 383 are created before CriarCursoProfijNivel3,
        ''' whose matrix rows refer to them at orders 7 and 10.
        ''' </summary>
        Private Sub Actualiza25_07_2012()
            AdicionaDisciplinasCursosProfijNivel2Tipo2()
            AdicionaDisciplinasCursosProfijNivel2Tipo3()
            CriarCursoProfijNivel2Tipo2_2()
            CriarCursoProfijNivel2Tipo3_2()
            ' CriaNovasDisciplinas writes only when no C_Disciplina row has this PK, so step
            ' 2011.13 can repeat these two calls without effect.
            CriaNovasDisciplinas(382, "Matemática e realidade", "Mat. Realidade", "Mat. R.")
            CriaNovasDisciplinas(383, "Mundo Atual", "Mundo Atual", "M. A.")
            ' Must follow the two CriaNovasDisciplinas calls above, since its rows name
            ' disciplines 382 and 383 by number.
            CriarCursoProfijNivel3()
            GravaVersao("2011.11")
        End Sub
        ''' <summary>
        ''' Sets Categoria on every module matrix row, and renames the NivelEnsino rows with Tipo
        ''' 200 through the Misi connection.
        ''' </summary>
        Private Sub Actualiza26_07_2012()
            CriaCategoriaModulosEAlteraNivel()
            GravaVersao("2011.12")
        End Sub
        ''' <summary>
        ''' Three updates with no version guard of their own. Every C_MatrizModular row gets
        ''' "Tecnológica". Rows of A_LinhaHabilitacaoModulo with a module get "Tecnológica", and
        ''' those with FK_Modulo 0 get "Prática". Course renumbering and discipline remaps follow.
        ''' </summary>
        Private Sub Actualiza31_07_2012()
            ExecuteSQL(Basico, " UPDATE C_MatrizModular SET Categoria = 'Tecnológica' ")
            ' CriaTabela declares FK_Modulo NOT NULL in this table, so the two WHERE clauses, = 0
            ' and <> 0, together cover every row.
            ExecuteSQL(Basico, " UPDATE A_LinhaHabilitacaoModulo SET TipoComponente = 'Tecnológica' WHERE FK_Modulo <> 0 ")
            ExecuteSQL(Basico, " UPDATE A_LinhaHabilitacaoModulo SET TipoComponente = 'Prática' WHERE FK_Modulo = 0  ")

            ' Runs after the category updates. It renumbers courses and remaps matrix disciplines,
            ' and touches nothing written by the three updates above.
            UpdateCodigoCursoEMatrizCurricular()
            GravaVersao("2011.13")
        End Sub
        ''' <summary>
        ''' Course 294 at level 19 is the one renumbered from 277 in step 2011.13. When created, it
        ''' had 52301 stored in FK_CEFAreaFormacao. This step moves it to 523075, then adds yearly
        ''' distribution rows for courses 292 to 294.
        ''' </summary>
        Private Sub Actualiza02_08_2012()
            ' Matches on the old value as well, so once moved, a repeat finds nothing. The
            ' level-20 twin, renumbered 280 to 297, keeps 52301 because the filter is level 19.
            AlteraCodigoUFCD(294, 19, 52301, 523075)
            ' Writes distribution rows only for matrix rows that already exist for those courses
            ' and disciplines. It creates no matrix rows.
            CriaDisctribuicoes()
            GravaVersao("2011.14")
        End Sub
        ''' <summary>
        ''' Creates P_GrupoAulasConjuntasModulos through the dictionary overload, which names its
        ''' key PK_GrupoAulasConjuntasModulos. It then adds time columns to three tables and copies
        ''' values into them from D_TempoLectivoTurma.
        ''' </summary>
        Private Sub Actualiza23_10_2012()
            Dim campos As Dictionary(Of String, String) = New Dictionary(Of String, String)
            campos("FK_OfertaModuloProfessor") = " INT NOT NULL "
            campos("Grupo") = " INT NULL "
            CriaTabela("P_GrupoAulasConjuntasModulos", campos)

            ' The version string here only goes into the ModifiedBy marker of the copied rows.
            ' GravaVersao, on the next line, does the recording.
            CriaCamposHoraInicioHoraDeTermo("2011.15")
            GravaVersao("2011.15")
        End Sub
        ''' <summary>
        ''' Unlike CriaCamposHoraInicioHoraDeTermo, this loop ignores CriaCampo's result and always
        ''' copies the times. A repeat therefore rewrites HoraInicio, HoraTermo, ModifiedBy and
        ''' ModifiedOn on every joined row of the two tables.
        ''' </summary>
        Private Sub Actualiza03_01_2013()
            Dim tabelas As String() = {"M_MatriculaComportamentoAlunoModulo", "P_ProfessorAgendaModulo"}

            For Each tabela As String In tabelas
                CriaCampo("HoraInicio", tabela, "VARCHAR(50)")
                CriaCampo("HoraTermo", tabela, "VARCHAR(50)")
                ' The inner join leaves rows whose FK_TempoLectivoTurma matches no
                ' D_TempoLectivoTurma row untouched, so their new columns stay NULL.
                X(Basico, "UPDATE " & tabela & " SET HoraInicio = TL.HoraInicio, HoraTermo = TL.HoraTermo, ModifiedBy = 'INOVAR+AZ Profij 2011.16', ModifiedOn = GETDATE() FROM D_TempoLectivoTurma TL JOIN " & tabela & " ON PK_TempoLectivoTurma = FK_TempoLectivoTurma", EmptyParam)
            Next

            GravaVersao("2011.16")
        End Sub
        ''' <summary>
        ''' Creates course 385 and its nine matrix rows, the rows only when CriaCurriculosProfij has
        ''' just inserted the course. Disciplines 534 and 535 are created just before the rows that
        ''' use them.
        ''' </summary>
        Private Sub Actualiza30_07_2013()
            Dim IDCursoMISI As Integer = 385
            ' Despite its name, this variable holds 21. It is passed in the level position of
            ' CriaCurriculosProfij and as fk_nivel to every matrix call, so the course is created
            ' at level 21 and each matrix row gets years 36 to 38. The area argument passed is
            ' 481.
            Dim fkCEFAreaFormacao As Integer = 21
            If CriaCurriculosProfij("Técnico/a de Informática - Sistemas", "Ciências Informáticas", 481, IDCursoMISI, fkCEFAreaFormacao, 481039, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 3, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, fkCEFAreaFormacao)
                ' Must come before the order-4 row below, which names discipline 534.
                ' CriaNovasDisciplinas creates it with that exact PK if it is missing.
                CriaNovasDisciplinas(534, "Mundo Atual", "M.A.", "MA")
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 4, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 5, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 6, 20, "Sociocultural", "Cidadania e Sociedade", 0, 225, fkCEFAreaFormacao)
                CriaNovasDisciplinas(535, "Matemática e Realidade", "M.R.", "MATR")
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 7, 535, "Cientifica", "Ciências Aplicadas", 0, 200, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 8, 190, "Cientifica", "Ciências Aplicadas", 0, 100, fkCEFAreaFormacao)
                CriaMatrizEDistribuicaoCurricular(IDCursoMISI, 9, 191, "Cientifica", "Ciências Aplicadas", 0, 100, fkCEFAreaFormacao)
            End If

            ' Recorded whether or not the course was inserted. CriaCurriculosProfij returning
            ' False means a matching official course already exists.
            GravaVersao("2011.17")
        End Sub
        ''' <summary>
        ''' Creates two courses whose Codigo_Interno is 0, since both methods pass IDCurso 0. Step
        ''' 2011.19 later gives them codes 376 and 377.
        ''' </summary>
        Private Sub Actualiza21_08_2013()
            CursoPROFIJNívelIITipo2AcompanhantedeCriancas()
            CursoPROFIJNivelIV_AnimadorSocioCultural()
            GravaVersao("2011.18")
        End Sub
        ''' <summary>
        ''' Adds matrix rows to the existing courses 295, 259, 260, 292, 251 and 252, renumbers the
        ''' two courses created with code 0 in step 2011.18, and creates courses 378 and 379.
        ''' CriaMatrizEDistribuicaoCurricular inserts only when no row of the course has the same
        ''' discipline, hours, Categoria and SubCategoria, so identical rows are skipped and a row
        ''' that differs only in hours is added.
        ''' </summary>
        Private Sub Actualiza02_09_2013()
            Dim Curriculo = 295
            ' Course 295 is level 20 and was renumbered from 278 in step 2011.13, which gave
            ' discipline 65 and discipline 32 each 45 hours. The calls at orders 10 and 11 pass 66
            ' hours, find no identical row and insert new rows. The rows for orders 1 to 9 match
            ' and are skipped.
            CriaMatrizEDistribuicaoCurricular(Curriculo, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            CriaMatrizEDistribuicaoCurricular(Curriculo, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 66, 20)

            'SAP alinea c)
            Dim codigoInterno = 259
            ' Trace for 259 as created in step 2011.03: discipline 65 started at 66 hours, and
            ' step 2011.11 changed it to 45. The call for 65 at 66 hours therefore inserts a row.
            ' The call for 66 matches the row that step 2011.11 deactivated, since
            ' DisciplinaActiva is not part of the check.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)

            ' Course 260 went through the same steps as 259, so the same two outcomes apply to
            ' disciplines 65 and 66.
            Dim codigoInterno_1 = 260
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_1, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)

            'ajuste ao nivel
            Dim codigoInterno_2 = 292
            ' Course 292 is level 19, so the fk_nivel argument changes to 19 and the loads change
            ' to the level-19 values. Each row inserted here gets years 33 and 34.
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_2, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 333, 19)

            Dim codigoInterno_3 = 251
            ' Course 251 was created with discipline 72 at 90 hours, so the call for 72 at 192
            ' hours inserts a second row for 72. Discipline 65, set to 210 hours in step 2011.11,
            ' likewise gets a new row at 333.
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_3, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 333, 19)

            Dim codigoInterno_4 = 252
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, 19)
            CriaMatrizEDistribuicaoCurricular(codigoInterno_4, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 333, 19)

            'UfCD acompanhantedeCriancas
            ExecuteNonQuery(Basico, "UPDATE C_Curso   SET  Codigo_Interno = 376 where Nome = 'Acompanhante de Crianças'  and FK_NivelEnsino = 19 and FK_CEFAreaFormacao = 761174")
            'UFCD Animador/a Sociocultural
            ExecuteNonQuery(Basico, "UPDATE C_Curso   SET  Codigo_Interno = 377 where Nome = 'Animador/a Sociocultural'  and FK_NivelEnsino = 21 and FK_CEFAreaFormacao = 762176 ")

            ' The two updates just above renumber the step-2011.18 courses from code 0 to 376 and
            ' 377. They match on name, level and the value stored in FK_CEFAreaFormacao, which is
            ' the codigoMISI argument (761174 and 762176), not the area argument. After they run,
            ' a repeat matches nothing with code 0.
            Dim IdCurriculo As Integer = 378
            ' Course 378 is level 19, with area value 762 and MISI code 762190. Its rows are added
            ' only when the course is inserted now.
            If CriaCurriculosProfij("Assistente Familiar e de Apoio á Comunidade", "Trabalho social e Orientação", 762, IdCurriculo, 19, 762190, 1) Then
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, 19)
                CriaMatrizEDistribuicaoCurricular(IdCurriculo, 11, 70, "Cientifica", "Ciências Aplicadas", 0, 333, 19)
            End If

            ' Must come before course 379's order-11 row, which names discipline 530.
            CriaNovasDisciplinas(530, "Ciências Económicas", "C.E.", "CE")
            Dim IdCurriculoC As Integer = 379
            ' The existence check compares Nome exactly, so this spelling is part of the key. A
            ' course stored under another spelling would not be found and a new one would be
            ' inserted.
            If CriaCurriculosProfij("Assitente Administrativo/a", "Secretariado e Trabalho Administrativo", 346, IdCurriculoC, 20, 346034, 1) Then
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IdCurriculoC, 11, 530, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            ' Recorded last. An exception in any of the calls above leaves "2011.19" unrecorded
            ' and the gate in Actualiza still open.
            GravaVersao("2011.19")
        End Sub
        ''' <summary>
        ''' Public, but the distribution rows it writes use fkEscola, which only Actualiza sets.
        ''' IDCurso is 0, so the course is created with Codigo_Interno 0. Its matrix rows are placed
        ''' on the first course found with code 0 at level 19.
        ''' </summary>
        Public Sub CursoPROFIJNívelIITipo2AcompanhantedeCriancas()
            Dim IDCurso As Integer = 0
            Dim CodigoMISI = 761174
            Dim NumeroNivelDeEnsino = 19
            ' 761 goes in as the area argument, but CriaCurriculosProfij stores the codigoMISI
            ' argument, 761174, in FK_CEFAreaFormacao. Step 2011.19 matches on that stored value.
            Dim fkCEFAreaFormacao As Integer = 761

            ' The matrix rows are added only on True. If a matching official course already
            ' exists, this method changes nothing.
            If CriaCurriculosProfij("Acompanhante de Crianças", "Serviços de Apoio a Crianças e Jovens", fkCEFAreaFormacao, IDCurso, NumeroNivelDeEnsino, CodigoMISI, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 522, "Cientifica", "Ciências Aplicadas", 0, 180, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 70, "Cientifica", "Ciências Aplicadas", 0, 153, NumeroNivelDeEnsino)
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as the method above, at level 21 with MISI code 762176. It writes three
        ''' yearly distribution rows (years 36 to 38) for each new matrix row.
        ''' </summary>
        Public Sub CursoPROFIJNivelIV_AnimadorSocioCultural()
            Dim IDCurso As Integer = 0
            Dim CodigoMISI = 762176
            Dim NumeroNivelDeEnsino = 21
            ' As above, 762 is passed as the area while 762176 is what ends up in
            ' FK_CEFAreaFormacao.
            Dim fkCEFAreaFormacao As Integer = 762

            If CriaCurriculosProfij("Animador/a Sociocultural", "Trabalho Social e Orientação", fkCEFAreaFormacao, IDCurso, NumeroNivelDeEnsino, CodigoMISI, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 521, "Sociocultural", "Cidadania e Sociedade", 0, 100, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 20, "Sociocultural", "Cidadania e Sociedade", 0, 225, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 522, "Cientifica", "Ciências Aplicadas", 0, 200, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 14, "Cientifica", "Ciências Aplicadas", 0, 100, NumeroNivelDeEnsino)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 374, "Cientifica", "Ciências Aplicadas", 0, 100, NumeroNivelDeEnsino)
            End If
        End Sub


        ''' <summary>
        ''' Rewrites FK_CEFAreaFormacao only for courses that still carry the old value, so a second
        ''' run matches nothing. The UPDATE goes through ExecuteSQLScalar; it returns no result set
        ''' and the scalar result is discarded.
        ''' </summary>
        Private Sub AlteraCodigoUFCD(ByVal CodigoInterno As Integer, ByVal idNivelDeEnsino As Integer, ByVal codigoMisiAntigo As Integer, ByVal codigoMisiNovo As Integer)
            Dim query = "UPDATE C_Curso SET FK_CEFAreaFormacao = " &
                codigoMisiNovo & _
            "  WHERE FK_NivelEnsino = " & idNivelDeEnsino & _
            "  AND   Codigo_Interno = " & CodigoInterno & _
            "  AND  FK_CEFAreaFormacao = " & codigoMisiAntigo
            ' The three integer arguments are concatenated as digits into the WHERE clause.
            ExecuteSQLScalar(Basico, query)
        End Sub

        ''' <summary>
        ''' Adds per-year distribution rows for the existing matrix rows of courses 292, 293 and 294
        ''' at level 19. A discipline missing from a course's matrix gets nothing, since no matrix
        ''' rows are created here.
        ''' </summary>
        Private Sub CriaDisctribuicoes()
            'Operador/a de Informática
            Dim CodigoInterno As Integer = 292
            ' Level 19 maps to years 33 and 34, so each call writes up to two rows for this
            ' school, skipping years that already have a row.
            CriaDistribuicao(CodigoInterno, 1, 4, 19) '1 ano
            CriaDistribuicao(CodigoInterno, 2, 13, 19)
            CriaDistribuicao(CodigoInterno, 3, 14, 19)
            CriaDistribuicao(CodigoInterno, 4, 15, 19)
            CriaDistribuicao(CodigoInterno, 5, 16, 19)
            CriaDistribuicao(CodigoInterno, 6, 71, 19)
            CriaDistribuicao(CodigoInterno, 7, 72, 19)
            CriaDistribuicao(CodigoInterno, 8, 73, 19)
            CriaDistribuicao(CodigoInterno, 9, 20, 19)
            CriaDistribuicao(CodigoInterno, 10, 65, 19)
            CriaDistribuicao(CodigoInterno, 11, 32, 19)
            ' duaração 1300horas

            'Operador/a Agrícola
            CodigoInterno = 293
            ' Course 293 takes discipline 31 at the last position, where 292 and 294 take 32,
            ' matching the matrices from CriarCursoProfijNivel2Tipo2_2.
            CriaDistribuicao(CodigoInterno, 1, 4, 19) '1 ano
            CriaDistribuicao(CodigoInterno, 2, 13, 19)
            CriaDistribuicao(CodigoInterno, 3, 14, 19)
            CriaDistribuicao(CodigoInterno, 4, 15, 19)
            CriaDistribuicao(CodigoInterno, 5, 16, 19)
            CriaDistribuicao(CodigoInterno, 6, 71, 19)
            CriaDistribuicao(CodigoInterno, 7, 72, 19)
            CriaDistribuicao(CodigoInterno, 8, 73, 19)
            CriaDistribuicao(CodigoInterno, 9, 20, 19)
            CriaDistribuicao(CodigoInterno, 10, 65, 19)
            CriaDistribuicao(CodigoInterno, 11, 31, 19)
            ' duaração 1300horas

            'Instalação e Reparação de Computadores
            CodigoInterno = 294
            ' Course 294 is the course whose FK_CEFAreaFormacao the previous call in this step has
            ' just changed. The lookup here does not filter on that column, so the order of the
            ' two calls has no effect on this method.
            CriaDistribuicao(CodigoInterno, 1, 4, 19) '1 ano
            CriaDistribuicao(CodigoInterno, 2, 13, 19)
            CriaDistribuicao(CodigoInterno, 3, 14, 19)
            CriaDistribuicao(CodigoInterno, 4, 15, 19)
            CriaDistribuicao(CodigoInterno, 5, 16, 19)
            CriaDistribuicao(CodigoInterno, 6, 71, 19)
            CriaDistribuicao(CodigoInterno, 7, 72, 19)
            CriaDistribuicao(CodigoInterno, 8, 73, 19)
            CriaDistribuicao(CodigoInterno, 9, 20, 19)
            CriaDistribuicao(CodigoInterno, 10, 65, 19)
            CriaDistribuicao(CodigoInterno, 11, 32, 19)

        End Sub
        ''' <summary>
        ''' Visits every course with the code and level, then every matrix row of each course for
        ''' the discipline. For each, it adds one C_DistribuicaoCurricular row per year of the
        ''' course's level, for this school, skipping years that already have one. Nothing is
        ''' written when no course or matrix row matches.
        ''' </summary>
        Private Sub CriaDistribuicao(ByVal codigoInterno As Integer, ByVal ordem As Integer, ByVal fkDisciplina As Integer, ByVal fkNivel As Integer)

            ' Both values are Integers, concatenated as digits.
            Dim query = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE  Codigo_Interno = " & codigoInterno & "AND  FK_NivelEnsino = " & fkNivel
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            'Se existir algum curso 
            If tabela.Rows.Count = 0 Then Exit Sub

            Dim fkcurso
            Dim fkNivelE

            For Each row In tabela.Rows
                fkcurso = row("PK_Curso")
                fkNivelE = row("FK_NivelEnsino")

                ' Every matrix row for the discipline is visited, including inactive ones and
                ' extra rows added with different hours.
                query = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso  = " & fkcurso & " AND FK_Disciplina = " & fkDisciplina

                Dim tabMatrizCurricular As DataTable
                Dim dsMatrizCurricular As DataSet = GetDataSet(Basico, query)
                tabMatrizCurricular = dsMatrizCurricular.Tables(0)

                Dim pkMatrizCurricular

                For Each rowMatrizCurricular In tabMatrizCurricular.Rows
                    pkMatrizCurricular = rowMatrizCurricular("PK_MatrizCurricular")
                    Dim ListaDeAnos As List(Of Integer) = New List(Of Integer)

                    ' Level to years: 18 gives 32; 19 gives 33 and 34; 20 gives 35; 21 gives 36,
                    ' 37 and 38. Any other level leaves the list empty, so the batch stays "" and
                    ' nothing runs.
                    Select Case fkNivelE

                        Case 18
                            ListaDeAnos.Add(32)
                        Case 19
                            ListaDeAnos.Add(33)
                            ListaDeAnos.Add(34)
                        Case 20
                            ListaDeAnos.Add(35)
                        Case 21
                            ListaDeAnos.Add(36)
                            ListaDeAnos.Add(37)
                            ListaDeAnos.Add(38)
                    End Select

                    'Adicionar disciplinas na tabela C_DistribuicaoCurricular
                    Dim dia = 1
                    ' Ordem counts from 1 in year order, so for level 19 year 33 gets Ordem 1 and
                    ' year 34 gets Ordem 2. FK_TipoAvaliacao is fixed at 1, CargaHoraria at 0, and
                    ' both audit user columns get a fixed marker.
                    query = ""
                    For Each Ano As Integer In ListaDeAnos
                        ' Each year adds one guarded insert ending in a semicolon, and the whole
                        ' batch runs in one ExecuteSQL call. The per-year IF NOT EXISTS keeps rows
                        ' that already exist and fills only the missing years.
                        query &= "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & pkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & Ano & ") " & _
                                "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                                "VALUES (" & pkMatrizCurricular & ", " & Me.fkEscola & ", " & Ano & ", " & dia & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        dia += 1
                    Next


                    ' Skipped when the level gave no years, so an unknown level sends no
                    ' statement.
                    If query <> "" Then ExecuteSQL(Basico, query)
                Next
            Next
        End Sub

        ''' <summary>
        ''' Adds HoraInicio and HoraTermo as VARCHAR(50) to three tables and copies the times from
        ''' D_TempoLectivoTurma. The copy runs only for a table where both columns were just added.
        ''' If either already existed, Continue For skips that table, so a repeat never overwrites
        ''' earlier values.
        ''' </summary>
        Private Sub CriaCamposHoraInicioHoraDeTermo(versao As String)
            ' Quotes are doubled because the marker is concatenated inside a SQL string literal.
            ' With "2011.15", the marker is a fixed prefix, a space and 2011.15.
            Dim createdBy = "INOVAR+AZ " & Replace(versao, "'", "''")
            Dim tabelas As String() = {"P_ProfessorSumarioModulo", "M_MatriculaFaltaModulo", "P_SumarioApagadoModulos"}
            For Each tabela As String In tabelas
                ' When HoraInicio already exists, the table is skipped before HoraTermo is
                ' checked. A table that lacks only HoraTermo therefore does not get it here.
                If (Not CriaCampo("HoraInicio", tabela, "VARCHAR(50)")) Then Continue For
                If (Not CriaCampo("HoraTermo", tabela, "VARCHAR(50)")) Then Continue For
                ' The join pairs each row's FK_TempoLectivoTurma with PK_TempoLectivoTurma. Rows
                ' with no match keep NULL in both new columns.
                X(Basico, "UPDATE " & tabela & " SET HoraInicio = T.HoraInicio, " & _
                     " HoraTermo = T.HoraTermo, ModifiedBy = '" & createdBy & "', ModifiedOn = GETDATE()" & _
                     " FROM " & tabela & " JOIN D_TempoLectivoTurma T ON FK_TempoLectivoTurma = PK_TempoLectivoTurma", 60, New List(Of SqlParameter)())
            Next

        End Sub

        ''' <summary>
        ''' Creates nine courses, codes 245 to 253. Each block adds its matrix rows only when
        ''' CriaCurriculosProfij has just inserted the course, so a course already present is left
        ''' as it is. Codes 245 to 252 are level 19 with the level-19 loads; the last block, 253, is
        ''' level 20 with the smaller level-20 loads.
        ''' </summary>
        Private Sub CriarCursoProfijNivel2Tipo2()

            'Canalizador N2 t2
            Dim IDCurso As Integer = 245
            Dim fkCEFAreaFormacao As Integer = 582
            ' The name has a trailing space, and the existence check compares Nome exactly, so the
            ' course is found again only with that spelling. Disciplines 13 to 16 pass 21 as the
            ' group value, the others 0. The last argument repeats level 19 so the matrix lookup
            ' finds this course.
            If CriaCurriculosProfij("Canalizador/a ", "Construção Civil Engenharia Civil", fkCEFAreaFormacao, IDCurso, 19, 582148, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If

            'Cozinheiro n2 t2
            Dim IDCurso_1 As Integer = 246
            ' fkCEFAreaFormacao is reused from block to block. What ends up in FK_CEFAreaFormacao
            ' is the codigoMISI argument, 811177 here.
            fkCEFAreaFormacao = 811
            If CriaCurriculosProfij("Cozinheiro/a", "Hotelaria e Restauração", fkCEFAreaFormacao, IDCurso_1, 19, 811177, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If 'Electromecânico/a
            ' Electromecânico/a is 247 at level 19. Its level-20 counterpart is 255 in
            ' CriaCursosProfijNivel2Tipo3, and step 2011.13 remaps discipline 31 to 32 for both
            ' codes.
            Dim IDCurso_2 As Integer = 247
            fkCEFAreaFormacao = 522
            If CriaCurriculosProfij("Electromecânico/a", "Electricidade e Energia", fkCEFAreaFormacao, IDCurso_2, 19, 522061, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If


            'Electromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais
            Dim IDCurso_3 As Integer = 248
            fkCEFAreaFormacao = 522
            ' Shares MISI code 522062 with course 256 at level 20. The two differ by code and
            ' level, and the existence check compares both.
            If CriaCurriculosProfij("Electromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", "Electricidade e Energia", fkCEFAreaFormacao, IDCurso_3, 19, 522062, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If


            'Operador/a de Jardinagem
            Dim IDCurso_4 As Integer = 249
            fkCEFAreaFormacao = 622
            If CriaCurriculosProfij("Operador/a de Jardinagem", "Floricultura e Jardinagem", fkCEFAreaFormacao, IDCurso_4, 19, 622161, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If

            'Empregado/a de Mesa
            Dim IDCurso_5 As Integer = 250
            fkCEFAreaFormacao = 811
            ' Code 250 is the course that step 2011.11 extends with disciplines 13 to 16 at order
            ' 10. These rows already hold them at orders 2 to 5, and that step checks only course
            ' and discipline, so it writes nothing for this official course.
            If CriaCurriculosProfij("Empregado/a de Mesa", "Hotelaria e Restauração", fkCEFAreaFormacao, IDCurso_5, 19, 811178, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If

            'Electricista de Instalações
            Dim IDCurso_6 As Integer = 251
            fkCEFAreaFormacao = 522
            ' Code 251 gets further rows for disciplines 72 and 65 in step 2011.19, because the
            ' hours passed there (192 and 333) differ from the 90 given here and the 210 set in
            ' step 2011.11.
            If CriaCurriculosProfij("Electrecista de Instalações", "Electricidade, Electrónica e Telecomunicações", fkCEFAreaFormacao, IDCurso_6, 19, 522060, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If

            'Serralheiro/a Civil
            Dim IDCurso_7 As Integer = 252
            fkCEFAreaFormacao = 521
            If CriaCurriculosProfij("Serralheiro/a Civil", "Metalurgia e Metalomecânica", fkCEFAreaFormacao, IDCurso_7, 19, 521049, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_7, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 90, 19)
            End If

            'Canalizador/a T3
            Dim IDCurso_8 As Integer = 253
            fkCEFAreaFormacao = 582
            ' Unlike the blocks above, this one creates a level-20 course (code 253) with the 45,
            ' 21 and 66-hour loads of CriaCursosProfijNivel2Tipo3. A single distribution year, 35,
            ' follows from level 20.
            If CriaCurriculosProfij("Canalizador/a T3", "Construção Civil Engenharia Civil", fkCEFAreaFormacao, IDCurso_8, 20, 582148, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_8, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

        End Sub
        ''' <summary>
        ''' Creates seven level-20 courses, codes 254 to 260, each with the same eleven matrix rows.
        ''' Step 2011.11 later adds an order-10 discipline to each, deactivates 66 and sets 65 to 45
        ''' hours.
        ''' </summary>
        Private Sub CriaCursosProfijNivel2Tipo3()

            'Cozinheiro/a 213659 n2 t3
            Dim IDCurso As Integer = 254
            Dim fkCEFAreaFormacao = 811
            ' Cozinheiro/a exists at level 19 as 246 and here at level 20 as 254. Step 2011.13
            ' remaps discipline 66 to 31 only for 254.
            If CriaCurriculosProfij("Cozinheiro/a", "Hotelaria e Restauração", fkCEFAreaFormacao, IDCurso, 20, 811177, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Electromecânico/a
            Dim IDCurso_1 As Integer = 255
            fkCEFAreaFormacao = 522
            If CriaCurriculosProfij("Electromecânico/a", "Electricidade e Energia", fkCEFAreaFormacao, IDCurso_1, 20, 522061, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Electromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais
            Dim IDCurso_2 As Integer = 256
            fkCEFAreaFormacao = 522
            If CriaCurriculosProfij("Electromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", "Electricidade e Energia", fkCEFAreaFormacao, IDCurso_2, 20, 522062, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Operador/a de Jardinagem
            Dim IDCurso_3 As Integer = 257
            fkCEFAreaFormacao = 622
            If CriaCurriculosProfij("Operador/a de Jardinagem", "Floricultura e Jardinagem", fkCEFAreaFormacao, IDCurso_3, 20, 622161, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)

                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_3, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Empregado/a de Mesa
            Dim IDCurso_4 As Integer = 258
            fkCEFAreaFormacao = 811
            ' Code 258 is the level-20 course that step 2011.11 extends with disciplines 13 to 16.
            ' These rows already hold them at orders 2 to 5.
            If CriaCurriculosProfij("Empregado/a de Mesa", "Hotelaria e Restauração", fkCEFAreaFormacao, IDCurso_4, 20, 811178, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_4, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Electricista de Instalações
            Dim IDCurso_5 As Integer = 259
            fkCEFAreaFormacao = 522
            If CriaCurriculosProfij("Electrecista de Instalações", "Electricidade, Electrónica e Telecomunicações", fkCEFAreaFormacao, IDCurso_5, 20, 522060, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_5, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

            'Serralheiro/a Civil
            Dim IDCurso_6 As Integer = 260
            fkCEFAreaFormacao = 521
            If CriaCurriculosProfij("Serralheiro/a Civil", "Metalurgia e Metalomecânica", fkCEFAreaFormacao, IDCurso_6, 20, 521049, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_6, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 66, 20)
            End If

        End Sub
        ''' <summary>
        ''' Creates level-19 courses 275, 276 and 277. Step 2011.13 renumbers them to 292, 293 and
        ''' 294 through UpdateCodigoCurso. Their matrix rows follow them, because rows point at
        ''' PK_Curso, not at the code.
        ''' </summary>
        Private Sub CriarCursoProfijNivel2Tipo2_2()

            'Operador/a de Informática
            Dim IDCurso As Integer = 275
            Dim fkCEFAreaFormacao As Integer = 481
            If CriaCurriculosProfij("Operador/a de Informática", "Ciências Informáticas", fkCEFAreaFormacao, IDCurso, 19, 481038, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                ' Discipline 65 gets 210 hours and the last discipline 123 in this method, the
                ' same values that AdicionaDisciplinasCursosProfijNivel2Tipo2 applies to courses
                ' 245 to 252.
                CriaMatrizEDistribuicaoCurricular(IDCurso, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If

            'Operador/a Agrícola
            Dim IDCurso_1 As Integer = 276
            Dim fkCEFAreaFormacao_1 As Integer = 621
            If CriaCurriculosProfij("Operador/a Agrícola", "Produção Agrícola e Animal", fkCEFAreaFormacao_1, IDCurso_1, 19, 621277, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If 'Instalação e Reparação de Computadores

            Dim IDCurso_2 As Integer = 277
            Dim fkCEFAreaFormacao_2 As Integer = 523
            ' 52301 is what gets stored in FK_CEFAreaFormacao. Step 2011.14 changes it to 523075
            ' for this course once it has become 294 at level 19. The trailing spaces in both
            ' names are part of the exact-match key.
            If CriaCurriculosProfij("Instalação e Reparação de Computadores ", "Electrónica e Automação ", fkCEFAreaFormacao_2, IDCurso_2, 19, 52301, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If
        End Sub
        ''' <summary>
        ''' Level-20 counterparts 278, 279 and 280, which step 2011.13 renumbers to 295, 296 and
        ''' 297.
        ''' </summary>
        Private Sub CriarCursoProfijNivel2Tipo3_2()

            'Operador/a de Informática
            Dim IDCurso As Integer = 278
            Dim fkCEFAreaFormacao As Integer = 481
            If CriaCurriculosProfij("Operador/a de Informática", "Ciências Informáticas", fkCEFAreaFormacao, IDCurso, 20, 481038, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If

            'Operador/a Agrícola
            Dim IDCurso_1 As Integer = 279
            Dim fkCEFAreaFormacao_1 As Integer = 621
            If CriaCurriculosProfij("Operador/a Agrícola", "Produção Agrícola e Animal", fkCEFAreaFormacao_1, IDCurso_1, 20, 621277, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If

            'Instalação e Reparação de Computadores
            Dim IDCurso_2 As Integer = 280
            Dim fkCEFAreaFormacao_2 As Integer = 523
            If CriaCurriculosProfij("Instalação e Reparação de Computadores ", "Electrónica e Automação ", fkCEFAreaFormacao_2, IDCurso_2, 20, 52301, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If
        End Sub

        ''' <summary>
        ''' Creates level-21 courses 281, 282 and 283, using disciplines 383 and 382, which
        ''' Actualiza25_07_2012 ensures just before. Step 2011.13 renumbers 281 to 298; 282 and 283
        ''' keep their codes and get discipline remaps instead.
        ''' </summary>
        Private Sub CriarCursoProfijNivel3()

            'Programador/a de Informática 
            Dim IDCurso As Integer = 281
            Dim fkCEFAreaFormacao As Integer = 481
            ' Level 21 maps to three years, 36 to 38, so each matrix row inserted here gets three
            ' distribution rows with Ordem 1, 2 and 3.
            If CriaCurriculosProfij("Programador/a de Informática", "Ciências Informáticas", fkCEFAreaFormacao, IDCurso, 21, 481040, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 7, 383, "Sociocultural", "Cidadania e Sociedade", 0, 90, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 30, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 10, 382, "Cientifica", "Ciências Aplicadas", 0, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 11, 190, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso, 12, 191, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
            End If 'Technico/a de Produção Agrária

            Dim IDCurso_1 As Integer = 282
            Dim fkCEFAreaFormacao_1 As Integer = 621
            ' 621159 is the codigoMISI argument and the value stored in FK_CEFAreaFormacao. Step
            ' 2011.13 remaps disciplines 190, 191 and 380 on this code, 282.
            If CriaCurriculosProfij("Técnico/a de Produção Agrária", "Produção Agrícola e Animal", fkCEFAreaFormacao_1, IDCurso_1, 21, 621159, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 7, 383, "Sociocultural", "Cidadania e Sociedade", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 225, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 10, 382, "Cientifica", "Ciências Aplicadas", 0, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 11, 190, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_1, 12, 191, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
            End If 'Technico/a de Informática 

            Dim IDCurso_2 As Integer = 283
            Dim fkCEFAreaFormacao_2 As Integer = 481
            If CriaCurriculosProfij("Técnico/a de Informática - Instalação e Gestão de Redes", "Ciências Informáticas", fkCEFAreaFormacao_2, IDCurso_2, 21, 481041, 1) Then
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 7, 383, "Sociocultural", "Cidadania e Sociedade", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 225, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 10, 382, "Cientifica", "Ciências Aplicadas", 0, 200, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 11, 190, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(IDCurso_2, 12, 191, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
            End If
        End Sub

        ''' <summary>
        ''' Sets CargaHorariaTotal on every matrix row of the discipline, across all courses with
        ''' that code, official or not, at any level. Distribution rows are not changed.
        ''' </summary>
        Private Sub AlteraCargaHorariaDisciplinaCurso(ByVal codigoInterno As Integer, ByVal idDisciplina As Integer, cargaHoraria As Integer)
            Dim query = " UPDATE C_MatrizCurricular " & _
                        " SET CargaHorariaTotal =  " & cargaHoraria & " FROM C_MatrizCurricular " & _
                        " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                        " WHERE C_Curso.Codigo_Interno = " & codigoInterno & _
                        " AND C_MatrizCurricular.FK_Disciplina = " & idDisciplina
            ExecuteSQL(Basico, query)
        End Sub
        ''' <summary>
        ''' Marks matching rows inactive rather than deleting them, so their distribution rows stay
        ''' in place. Both matrix insert helpers ignore DisciplinaActiva, so the inactive row still
        ''' counts as present in their checks.
        ''' </summary>
        Private Sub DesativaDisciplinaCurso(ByVal codigoInterno As Integer, ByVal idDisciplina As Integer)
            Dim query = " UPDATE C_MatrizCurricular " & _
                        " SET DisciplinaActiva = 0 " & _
                        " FROM C_MatrizCurricular " & _
                        " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                        " WHERE C_Curso.Codigo_Interno = " & codigoInterno & _
                        " AND C_MatrizCurricular.FK_Disciplina = " & idDisciplina
            ExecuteSQL(Basico, query)
        End Sub
        ''' <summary>
        ''' For each level-19 course from 245 to 252, adds one order-10 Cientifica discipline to the
        ''' official course and to any non-official course with the same code. It then deactivates
        ''' discipline 66 and sets discipline 65 to 210 hours. The official insert checks only
        ''' course and discipline, so it adds nothing when the discipline is already in the matrix.
        ''' </summary>
        Private Sub AdicionaDisciplinasCursosProfijNivel2Tipo2()
            Dim codigoInterno As Integer = 245
            ' Official and non-official copies are handled by separate helpers.
            ' CriaMatrizEDistribuicaoCurricular2 takes only the first official course with the
            ' code, while the non-official helper visits every non-official course with that code.
            CriaMatrizEDistribuicaoCurricular2(codigoInterno, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno, 65, 210)

            Dim codigoInterno_1 As Integer = 246
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_1, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_1, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_1, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_1, 65, 210)

            Dim codigoInterno_2 As Integer = 247
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_2, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_2, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_2, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_2, 65, 210)

            Dim codigoInterno_3 As Integer = 248
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_3, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_3, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_3, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_3, 65, 210)

            Dim codigoInterno_4 As Integer = 249
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_4, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_4, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_4, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_4, 65, 210)

            Dim codigoInterno_5 As Integer = 250
            ' When course 250 was created by CriarCursoProfijNivel2Tipo2, it already has 13 to 16
            ' at orders 2 to 5, so these official inserts find them and write nothing.
            ' Non-official copies that lack them get new rows with group 0, while the official
            ' calls pass 21.
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 13, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 13, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 14, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 14, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 15, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 15, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 16, "Cientifica", "Ciências Aplicadas", 21, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 16, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_5, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_5, 65, 210)

            Dim codigoInterno_6 As Integer = 251
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_6, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_6, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_6, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_6, 65, 210)

            Dim codigoInterno_7 As Integer = 252
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_7, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_7, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            DesativaDisciplinaCurso(codigoInterno_7, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_7, 65, 210)
        End Sub
        ''' <summary>
        ''' Same adjustment for codes 253 to 260, with level-20 loads: 21 hours for the added
        ''' discipline and 45 for discipline 65.
        ''' </summary>
        Private Sub AdicionaDisciplinasCursosProfijNivel2Tipo3()
            'canalizador
            Dim codigoInterno As Integer = 253
            ' Level 20 maps to the single year 35, so each matrix row added here gets one
            ' distribution row.
            CriaMatrizEDistribuicaoCurricular2(codigoInterno, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno, 65, 45)

            Dim codigoInterno_1 As Integer = 254
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_1, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_1, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_1, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_1, 65, 45)

            Dim codigoInterno_2 As Integer = 255
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_2, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_2, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_2, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_2, 65, 45)

            Dim codigoInterno_3 As Integer = 256
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_3, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_3, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_3, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_3, 65, 45)

            Dim codigoInterno_4 As Integer = 257
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_4, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_4, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_4, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_4, 65, 45)

            Dim codigoInterno_5 As Integer = 258
            ' Same four-discipline pattern as code 250 in the previous method. Course 258 holds 13
            ' to 16 from its creation, so the official inserts find them.
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 13, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 13, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 14, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 14, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 15, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 15, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_5, 10, 16, "Cientifica", "Ciências Aplicadas", 21, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_5, 10, 16, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_5, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_5, 65, 45)

            Dim codigoInterno_6 As Integer = 259
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_6, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_6, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_6, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_6, 65, 45)

            Dim codigoInterno_7 As Integer = 260
            CriaMatrizEDistribuicaoCurricular2(codigoInterno_7, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularCursoNaoOficial(codigoInterno_7, 10, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            DesativaDisciplinaCurso(codigoInterno_7, 66)
            AlteraCargaHorariaDisciplinaCurso(codigoInterno_7, 65, 45)
        End Sub
        ''' <summary>
        ''' Changes Codigo_Interno for every course with the old code at that level. Returns True
        ''' when at least one row changed. Once the course is renumbered, the old code matches
        ''' nothing, so later runs return False and callers skip their matrix calls.
        ''' </summary>
        Private Function UpdateCodigoCurso(codigoErrado As Integer, nivelDeEnsinoCurso As Integer, codigoCorreto As Integer) As Boolean
            Dim query As String = " UPDATE C_Curso  " & _
                                  " SET Codigo_Interno = " & codigoCorreto & " " & _
                                  " WHERE  Codigo_Interno = " & codigoErrado & _
                                  " AND FK_NivelEnsino = " & nivelDeEnsinoCurso

            ' For an UPDATE, ExecuteNonQuery gives the number of rows changed, 0 when none match,
            ' so the comparison with 0 separates the two cases.
            Return (ExecuteNonQuery(Basico, query) <> 0)

        End Function

        ''' <summary>
        ''' Ensures disciplines 382 and 383 exist before the remaps and renumbering that point
        ''' matrix rows at them. It then remaps disciplines on fixed codes and finally renumbers
        ''' courses 275 to 281 to 292 to 298. Repeating the CriaNovasDisciplinas calls from step
        ''' 2011.11 writes nothing.
        ''' </summary>
        Private Sub UpdateCodigoCursoEMatrizCurricular()

            CriaNovasDisciplinas(382, "Matemática e realidade", "Mat. Realidade", "Mat. R.")
            CriaNovasDisciplinas(383, "Mundo Atual", "Mundo Atual", "M. A.")
            ' Changes discipline 381 to 383 at level 21. Because it filters by level, not by code,
            ' every level-21 course is affected.
            UpdateMatrizCurricularCursoNivel3()
            UpdateMatrizCurricularEletromecanico()
            UpdateMatrizCurricularTecnicoAgrario()
            UpdateMatrizCurricularCozinheiro()
            UpdateMatrizCurricularTecnicoDeRedes()
            ' The renumbering comes after the remaps. None of the remaps filters on a code from
            ' 275 to 281, so their result does not depend on this order.
            UpdateCodigosCursoN2T2()
            UpdateCodigosCursoN2T3()
            UpdateCodigosCursoN3()
        End Sub
        ''' <summary>
        ''' Renumbers 275 to 292, 276 to 293 and 277 to 294 at level 19. Only when a row changed
        ''' does it reissue the full matrix for the new code. Rows already on the course with
        ''' identical values are skipped, so for a course created by CriarCursoProfijNivel2Tipo2_2
        ''' with these loads the calls add nothing.
        ''' </summary>
        Private Sub UpdateCodigosCursoN2T2()
            'Operador/a de Informática
            Dim codigoErrado As Integer = 275
            Dim codigoCorreto As Integer = 292
            ' The renumbered course keeps its PK_Curso, so its matrix rows, found through
            ' FK_Curso, stay attached and are what the identical-row check compares against.
            If (UpdateCodigoCurso(codigoErrado, 19, codigoCorreto)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If

            ' Operador/a Agrícola
            Dim codigoErrado_1 As Integer = 276
            Dim codigoCorreto_1 As Integer = 293
            If (UpdateCodigoCurso(codigoErrado_1, 19, codigoCorreto_1)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If

            'Instalação Eeparação de Computadores
            Dim codigoErrado_2 As Integer = 277
            Dim codigoCorreto_2 As Integer = 294
            If (UpdateCodigoCurso(codigoErrado_2, 19, codigoCorreto_2)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210, 19)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123, 19)
            End If
        End Sub
        ''' <summary>
        ''' Level-20 renumbering: 278 to 295, 279 to 296 and 280 to 297, with the level-20 loads for
        ''' the reissued rows.
        ''' </summary>
        Private Sub UpdateCodigosCursoN2T3()
            'Operador/a de Informática
            Dim codigoErrado As Integer = 278
            Dim codigoCorreto As Integer = 295
            If (UpdateCodigoCurso(codigoErrado, 20, codigoCorreto)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If

            'Operador/a Agrícola
            Dim codigoErrado_1 As Integer = 279
            Dim codigoCorreto_1 As Integer = 296
            If (UpdateCodigoCurso(codigoErrado_1, 20, codigoCorreto_1)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_1, 11, 31, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If

            'Instalaçao e reparação de computadores
            Dim codigoErrado_2 As Integer = 280
            Dim codigoCorreto_2 As Integer = 297
            If (UpdateCodigoCurso(codigoErrado_2, 20, codigoCorreto_2)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto_2, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 45, 20)
            End If
        End Sub
        ''' <summary>
        ''' Only 281 is renumbered at level 21, to 298. Codes 282 and 283 stay as they are.
        ''' </summary>
        Private Sub UpdateCodigosCursoN3()

            '//Programador/a de Informática N3
            Dim codigoErrado As Integer = 281
            Dim codigoCorreto As Integer = 298
            If (UpdateCodigoCurso(codigoErrado, 21, codigoCorreto)) Then
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 7, 383, "Sociocultural", "Cidadania e Sociedade", 0, 90, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 30, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 75, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 10, 382, "Cientifica", "Ciências Aplicadas", 0, 200, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 11, 190, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
                CriaMatrizEDistribuicaoCurricular(codigoCorreto, 12, 191, "Cientifica", "Ciências Aplicadas", 0, 100, 21)
            End If
        End Sub
        ''' <summary>
        ''' Changes discipline 381 to 383 in every level-21 matrix row, for all courses at that
        ''' level regardless of code.
        ''' </summary>
        Private Sub UpdateMatrizCurricularCursoNivel3()
            Dim query As String = " UPDATE C_MatrizCurricular" & _
                                  " SET FK_Disciplina = 383" & _
                                  " FROM  C_MatrizCurricular  " & _
                                  " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                  " WHERE FK_NivelEnsino = 21" & _
                                  " And FK_Disciplina = 381 "
            ExecuteSQLScalar(Basico, query)
        End Sub
        ''' <summary>
        ''' Changes discipline 31 to 32 in courses 255 and 247. Each UPDATE filters on code alone,
        ''' across levels.
        ''' </summary>
        Private Sub UpdateMatrizCurricularEletromecanico()
            'Eletromecânico/a ciencia 31->32
            Dim query As String = " UPDATE C_MatrizCurricular" & _
                                  " SET FK_Disciplina = 32" & _
                                  " FROM  C_MatrizCurricular  " & _
                                  " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                  " WHERE  FK_Disciplina = 31 " & _
                                  " AND C_Curso.Codigo_Interno = 255 "
            ExecuteSQLScalar(Basico, query)
            'Electromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais
            Dim query_1 As String = " UPDATE C_MatrizCurricular" & _
                                    " SET FK_Disciplina = 32" & _
                                    " FROM  C_MatrizCurricular  " & _
                                    " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                    " WHERE  FK_Disciplina = 31 " & _
                                    " AND C_Curso.Codigo_Interno = 247 "
            ExecuteSQLScalar(Basico, query_1)
        End Sub
        ''' <summary>
        ''' Three remaps on course 282: 190 to 32, 191 to 187 and 380 to 382. Each changes only rows
        ''' that still hold the old discipline, so a repeat matches nothing.
        ''' </summary>
        Private Sub UpdateMatrizCurricularTecnicoAgrario()
            'Tecnico Agrário Ciencia 190->32
            Dim query As String = " UPDATE C_MatrizCurricular" & _
                                  " SET FK_Disciplina = 32" & _
                                  " FROM  C_MatrizCurricular  " & _
                                  " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                  " WHERE  FK_Disciplina = 190 " & _
                                  " AND C_Curso.Codigo_Interno = 282 "
            ' After this statement the course's rows hold 32 where they held 190. The next UPDATE
            ' changes 191 and does not touch those rows.
            ExecuteSQLScalar(Basico, query)
            'pratica Tecnico Agrário 191->187
            Dim query_1 As String = " UPDATE C_MatrizCurricular" & _
                                    " SET FK_Disciplina = 187" & _
                                    " FROM  C_MatrizCurricular  " & _
                                    " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                    " WHERE  FK_Disciplina = 191 " & _
                                    " AND C_Curso.Codigo_Interno = 282 "
            ExecuteSQLScalar(Basico, query_1)
            ' sociocultural Tecnico Agrario 380->382
            Dim query_2 As String = " UPDATE C_MatrizCurricular" & _
                                    " SET FK_Disciplina = 382" & _
                                    " FROM  C_MatrizCurricular  " & _
                                    " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                    " WHERE  FK_Disciplina = 380 " & _
                                    " AND C_Curso.Codigo_Interno = 282 "
            ExecuteSQLScalar(Basico, query_2)
        End Sub
        ''' <summary>
        ''' Changes discipline 66 to 31 for course 254 only.
        ''' </summary>
        Private Sub UpdateMatrizCurricularCozinheiro()
            'Cozinheiro/a H&R tecno 66->31
            Dim query As String = " UPDATE C_MatrizCurricular" & _
                                  " SET FK_Disciplina = 31" & _
                                  " FROM  C_MatrizCurricular  " & _
                                  " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                  " WHERE  FK_Disciplina = 66 " & _
                                  " AND C_Curso.Codigo_Interno = 254 "
            ExecuteSQLScalar(Basico, query)
        End Sub
        ''' <summary>
        ''' Changes discipline 380 to 382 for course 283 only.
        ''' </summary>
        Private Sub UpdateMatrizCurricularTecnicoDeRedes()
            'Tecnico de Redes sociocultural 380->382
            Dim query As String = " UPDATE C_MatrizCurricular" & _
                                  " SET FK_Disciplina = 382" & _
                                  " FROM  C_MatrizCurricular  " & _
                                  " INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                  " WHERE  FK_Disciplina = 380 " & _
                                  " AND C_Curso.Codigo_Interno = 283 "
            ExecuteSQLScalar(Basico, query)
        End Sub

        Private Sub ApagaDisciplinasDuplicadas()
            'Cozinheiro e canalizador n2t3 
            Dim query As String = " Delete From C_DistribuicaoCurricular " & _
                                   " Where C_DistribuicaoCurricular.FK_MatrizCurricular in( Select PK_MatrizCurricular " & _
                                   " FROM  C_MatrizCurricular  INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                   " where C_MatrizCurricular.FK_Disciplina = 71 and FK_NivelEnsino = 19 " & _
                                   " and CargaHorariaTotal = 90  " & _
                                   " and CursoOficial <> 0 ) "

            ExecuteSQLScalar(Basico, query)
            'Cozinheiro e canalizador n2t3 
            Dim query_1 As String = " Delete C_MatrizCurricular" & _
                                   " FROM  C_MatrizCurricular  INNER JOIN C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso " & _
                                   " where C_MatrizCurricular.FK_Disciplina = 71 and FK_NivelEnsino = 19 " & _
                                   " and CargaHorariaTotal = 90 " & _
                                   " and CursoOficial <> 0 "
            ExecuteSQLScalar(Basico, query_1)
        End Sub
        ''' <summary>
        ''' Links the type-2 evaluation table to levels 18 to 21. A level is skipped whole when it
        ''' already has any link row.
        ''' </summary>
        Private Sub CriaAvaliacoesNiveisProfij()
            For n As Integer = 18 To 21


                ' n is the loop Integer, so the level goes in as digits.
                Dim query As String = "SELECT * FROM D_AvaliacaoQualitativaNivelEnsino WHERE FK_NivelEnsino =" & n

                Dim ds As DataSet = GetDataSet(Basico, query)
                If (ds.Tables(0).Rows.Count <> 0) Then
                    Continue For


                End If

                ' The level has no link rows at this point, so the LEFT JOIN finds nothing and
                ' each type-2 row of D_TabelaAvaliacaoQuantitativaQualitativa is copied once.
                ' Example: three type-2 rows give three inserts for level 18, then three for 19,
                ' and so on up to 21.
                query = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_NivelEnsino, FK_TabelaAvaliacaoQuantitativaQualitativa, CreatedOn, CreatedBy)" &
                        " SELECT " & n & ", PK_TabelaAvaliacaoQuantitativaQualitativa, GETDATE(), 'INOVAR-TRUNCATURA'" &
                        " FROM D_TabelaAvaliacaoQuantitativaQualitativa" &
                        " LEFT JOIN D_AvaliacaoQualitativaNivelEnsino ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_TabelaAvaliacaoQuantitativaQualitativa AND D_AvaliacaoQualitativaNivelEnsino.FK_NivelEnsino = " & n &
                        " WHERE FK_TipoAvaliacao = 2"
                ExecuteSQL(Basico, query)

            Next

        End Sub
        ''' <summary>
        ''' Two unconditional updates. Every C_MatrizModular row gets Categoria "Tecnológica", and
        ''' the NivelEnsino rows with Tipo 200 get a new Designacao and Abreviatura.
        ''' </summary>
        Private Sub CriaCategoriaModulosEAlteraNivel()

            ExecuteSQL(Basico, " UPDATE C_MatrizModular  SET Categoria = 'Tecnológica' ")
            ' Goes through the Misi connection string, not Basico as the other statements in this
            ' class do.
            ExecuteSQL(Misi, " UPDATE NivelEnsino  SET Designacao = 'Profij IV'  , Abreviatura = 'PROFIJ N 4' WHERE Tipo = 200 ")

        End Sub

        ''' <summary>
        ''' Builds CREATE TABLE from a fixed opening, a column list per name and LastQuery. Returns
        ''' at once if the table exists, and does nothing for a name without a Case. Any error is
        ''' logged as "Criar Tabela" with the name and swallowed, so the calling step continues.
        ''' </summary>
        Private Sub CriaTabela(ByVal NomeTabela As String)
            Dim TitleQuery As String = "CREATE TABLE [dbo].[" & NomeTabela & "] ("
            ' LastQuery adds the four audit columns and the closing parenthesis, so each column
            ' list in the Cases must end with a comma for the statement to join correctly.
            Dim LastQuery As String = " CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL ) "

            Try

                ' Se existir, retorna
                If VerificaExisteTabela(NomeTabela) Then Exit Sub

                Dim TabelaQuery As String = ""

                Select Case NomeTabela
                    Case "D_VersaoProfij"
                        ' One row per recorded version per school. DaVersaoBaseDados, GravaVersao
                        ' and VerificaVersaoJaExiste all read it by FK_Escola and Versao.
                        TabelaQuery = TitleQuery & " PK_VersaoProfij INT IDENTITY PRIMARY KEY, FK_Escola int NULL, Versao varchar(50), " & LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "C_MatrizModular"
                        ' CargaHorariaTotal is the only NOT NULL column besides the key, so every
                        ' insert into this table must supply it.
                        TabelaQuery = TitleQuery & " PK_MatrizModular INT IDENTITY PRIMARY KEY " & _
                                ",FK_Curso INT NULL" & _
                                ", Ordem INT NULL" & _
                                ",	FK_Modulo INT NULL" & _
                                ",Categoria  varchar(255) NULL" & _
                                ", SubCategoria  varchar(255) NULL" & _
                                ",  FK_GrupoOpcaoModular  INT NULL" & _
                                ",	CargaHorariaTotal INT NOT NULL" & _
                                ",MostraModuloNaPauta  bit NULL" & _
                                ",Versao VARCHAR(50) NULL," & _
                                LastQuery

                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    ' Has the same columns as those inserted into C_DistribuicaoCurricular, keyed
                    ' by FK_MatrizModular instead: FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao and
                    ' CargaHoraria.
                    Case "C_DistribuicaoModular"
                        TabelaQuery = TitleQuery & " Pk_DistribuicaoModulos INT IDENTITY PRIMARY KEY, FK_MatrizModular INT NULL" & _
                                ",FK_Escola INT NULL" & _
                                ",	FK_Ano INT NULL" & _
                                ", Ordem int NULL" & _
                                 ", FK_TipoAvaliacao int NULL, CargaHoraria int NULL," & _
                                LastQuery

                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "M_OfertaModular"

                        TabelaQuery = TitleQuery & "PK_OfertaModular INT IDENTITY PRIMARY KEY" & _
                                ", FK_Turma INT NULL" & _
                                ",	FK_MatrizModular INT NULL" & _
                                ",CargaHorariaSemanal float NULL," & _
                                LastQuery

                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "M_OfertaTurnoModulo"

                        TabelaQuery = TitleQuery & "PK_OfertaTurnoModulo INT IDENTITY PRIMARY KEY" & _
                                               ", FK_OfertaModular INT NULL,Numero INT NULL" & _
                                               ", NumeroInicialSumario int NULL, " & _
                                               LastQuery
                        ExecuteSQL(Basico, TabelaQuery)


                        Exit Select

                    Case "M_OfertaModuloProfessor"
                        TabelaQuery = TitleQuery & "PK_OfertaModuloProfessor INT IDENTITY PRIMARY KEY, FK_OfertaTurnoModulo INT NULL" & _
                        ",	FK_Professor INT NULL" & _
                        ", Inicio datetime NULL" & _
                        ",	Fim datetime NULL" & _
                        ", Activo bit NULL, FK_ProfessorSubstitui INT NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "M_LinhaMatriculaModulo"
                        TabelaQuery = TitleQuery & "PK_LinhaMatriculaModulo INT IDENTITY PRIMARY KEY,FK_Matricula INT NULL" & _
                 ",	FK_OfertaTurnoModulo INT NULL" & _
                 ",	FK_SituacaoMatricula INT NULL" & _
                 ", DataSituacao datetime NULL,TransitaAno bit NULL," & _
                 LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "M_LinhaMatriculaNotasModulo"
                        TabelaQuery = TitleQuery & "PK_LinhaMatriculaNotaModulo  INT IDENTITY PRIMARY KEY, FK_LinhaMatriculaModulo INT NULL" & _
               ",FK_AvaliacaoQuantitativaQualitativa1Periodo INT NULL" & _
               ", FK_Alinea1Periodo INT NULL" & _
               ",FK_AvaliacaoQuantitativaQualitativa2Periodo INT NULL" & _
               ",FK_Alinea2Periodo INT NULL" & _
               ",FK_AvaliacaoQuantitativaQualitativa3Periodo INT NULL" & _
               ",  FK_Alinea3Periodo INT NULL" & _
               ",	Sintese1Periodo text NULL" & _
               ",FK_PropostaAvaliacao1Periodo INT NULL" & _
               ", Sintese2Periodo text NULL," & _
               " FK_PropostaAvaliacao2Periodo INT NULL" & _
               ",Sintese3Periodo text NULL" & _
               ",FK_PropostaAvaliacao3Periodo INT NULL, " & _
               LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "P_ProfessorSumarioModulo"
                        TabelaQuery = TitleQuery & " [PK_ProfessorSumario] [int] IDENTITY PRIMARY KEY," & _
       "	[FK_Professor] [int] NULL," & _
       "	[DataSumario] [datetime] NULL," & _
       "	[FK_TempoLectivoTurma] [int] NULL," & _
       " [FK_Turma] [int] NULL," & _
       "	[FK_Modulo] [int] NULL," & _
       "	[NumeroSumario] [int] NULL," & _
       "	[DescricaoSumario] [text] NULL," & _
       "	[DataGravacao] [datetime] NULL," & _
       "  [FK_OfertaTurnoModulo] [int] NULL," & _
       "	[MateriaDaModulo] [bit] NULL," & _
       "	[FK_ProfessorQueFoiSubstituido] [int] NULL," & _
       "	[FK_ModuloQueFoiSubstituido] [int] NULL," & _
       "  [FK_OfertaTurnoModuloSubstituido] [int] NULL," & _
       "	[SumarioAulasConjuntas] [varchar](50) NULL," & _
        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "M_MatriculaFaltaModulo"
                        TabelaQuery = TitleQuery & " [PK_MatriculaFaltaModulo] INT IDENTITY PRIMARY KEY," & _
                    "	[FK_Matricula] [int] NULL," & _
       "	[FK_TipoFalta] [int] NULL," & _
       "	[FK_Modulo] [int] NULL," & _
       "    [FK_TempoLectivoTurma] [int] NULL," & _
       "	[DataFalta] [datetime] NULL," & _
       "  	[FK_LinhaMatriculaModulo] [int] NULL, " & _
        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "P_SumarioApagadoModulos"
                        TabelaQuery = TitleQuery & "  [PK_SumarioApagadoModulo] INT IDENTITY PRIMARY KEY," & _
                            "	[FK_ProfessorSumarioModulo] [int] NULL," & _
                "  [FK_Professor] [int] NULL," & _
                "[DataSumario] [datetime] NULL," & _
                "	[FK_TempoLectivoTurma] [int] NULL," & _
                "	[FK_Turma] [int] NULL," & _
                "	[FK_Modulo] [int] NULL," & _
                "  [NumeroSumario] [int] NULL," & _
                "	[DescricaoSumario] [text] NULL," & _
                "	[DataGravacao] [datetime] NULL," & _
                "	[FK_OfertaTurno] [int] NULL," & _
                "[MateriaDaDisciplina] [bit] NULL," & _
                "  [FK_ProfessorQueFoiSubstituido] [int] NULL," & _
                "	[FK_ModuloQueFoiSubstituido] [int] NULL," & _
                "[FK_OfertaTurnoModSubstituido] [int] NULL," & _
                "  [SumarioAulasConjuntas] [varchar](50) NULL, " & _
                LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "M_MatriculaComportamentoAlunoModulo"
                        TabelaQuery = TitleQuery & " [PK_MatriculaComportamentoAlunoModulo] INT IDENTITY PRIMARY KEY ,[FK_Matricula] [int] NULL," & _
                        "  [Grau] [int] NULL," & _
                        "	[Data] [datetime] NULL," & _
                        "	[FK_Professor] [int] NULL," & _
                        "  [FK_Modulo] [int] NULL," & _
                        "	[Comportamento] [varchar](8000) NULL," & _
                        "	[FK_TempoLectivoTurma] [int] NULL," & _
                        "  [FK_TempoLectivo] [int] NULL," & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select


                    Case "M_EstatutoAlunoMedidasCorrectivasModulo"
                        TabelaQuery = TitleQuery & " [PK_EstatutoAlunoMedidasCorrectivasModulo] INT IDENTITY PRIMARY KEY ,[FK_Matricula] [int] NULL," & _
                        " [FK_MatrizModular] [int] NULL," & _
                        " [Data] [datetime] NULL," & _
                        "	[Modalidade] [varchar](255) NULL," & _
                        "	[Avaliacao] [varchar](255) NULL," & _
                        "  [FaltasJustificadasRecupera] [int] NULL," & _
                        "[FaltasInJustificadasRecupera] [int] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "M_EstatutoAlunoProvasRecuperacaoModulo"
                        TabelaQuery = TitleQuery & " [PK_EstatutoAlunoProvasRecuperacaoModulo] INT IDENTITY PRIMARY KEY ," & _
                     " [FK_Matricula] [int] NULL," & _
                    " [FK_MatrizModular] [int] NULL," & _
                    "  [Data] [datetime] NULL, " & _
                        "	[Modalidade] [varchar](255) NULL," & _
                        "	[Avaliacao] [varchar](255) NULL," & _
                        "	[FaltasJustificadasRecupera] [int] NULL," & _
                        "	[FaltasInJustificadasRecupera] [int] NULL, " & _
                            LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "M_MatriculaRegistoAvaliacaoModulo"
                        TabelaQuery = TitleQuery & " [PK_MatriculaRegistoAvaliacaoModulo] INT IDENTITY PRIMARY KEY," & _
                        " [FK_Matricula] [int] NULL," & _
                    " [FK_Modulo] [int] NULL," & _
                    " [DataAvaliacao] [datetime] NULL," & _
                    " [TipoAvaliacao] [varchar](255) NULL," & _
                     "	[Nota] [varchar](50) NULL," & _
                    "	[Comentarios] [varchar](255) NULL," & _
                    "  [FK_Professor] [int] NULL, " & _
                   LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "P_ProfessorAgendaModulo"
                        TabelaQuery = TitleQuery & "[PK_ProfessorAgendaModulo] INT IDENTITY PRIMARY KEY, [FK_Turma] [int] NULL," & _
                         " [FK_Professor] [int] NULL," & _
                         " [FK_Modulo] [int] NULL," & _
                        "[Descricao] [varchar](255) NULL," & _
                        "  [FK_TempoLectivoTurma] [int] NULL," & _
                        " [Data] [datetime] NULL," & _
                   " [BloqueiaDia] [bit] NULL, " & _
                  LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "P_PrevistasDadasProfij"
                        TabelaQuery = TitleQuery & " [PK_PrevistasDadasProfij] INT IDENTITY PRIMARY KEY," & _
                        "  [FK_LinhaMatriculaModulo] [int] NULL," & _
                        "  [Periodo] [int] NULL," & _
                        "  [AulasPrevistas] [float] NULL," & _
                        "  [AulasDadas] [float] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "P_PrevistasDadasIntercalaresProfij"
                        TabelaQuery = TitleQuery & " [PK_PrevistasDadasIntercalaresProfij] INT IDENTITY PRIMARY KEY," & _
                        "  [FK_LinhaMatriculaModulo] [int] NULL," & _
                        "  [Periodo] [int] NULL," & _
                        "  [AulasPrevistas] [float] NULL," & _
                        "  [AulasDadas] [float] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "C_ParametroCurriculoModulo"
                        TabelaQuery = TitleQuery & " [PK_ParametroCurriculoModulo] INT IDENTITY PRIMARY KEY," & _
                        "  [FK_MatrizModular] [int] NULL," & _
                        "  [Parametro] [varchar](255) NULL," & _
                        "  [FK_AreaParametroCurriculoModulo] [int] NULL," & _
                        "  [AnoLectivoParametro] [int] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select
                    Case "C_AreaParametroCurriculoModulo"
                        TabelaQuery = TitleQuery & " [PK_AreaParametroCurriculoModulo] INT IDENTITY PRIMARY KEY," & _
                        "  [FK_Escola] [int] NULL," & _
                        "  [Codigo] [varchar](50) NULL," & _
                        "  [AbreviaturaArea] [varchar](50) NULL," & _
                        "  [DescricaoArea] [varchar](255) NULL," & _
                        "  [FK_NivelEnsino] [int] NULL," & _
                        "  [AnoLectivoAreaParametro] [int] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "P_ProfessorSintesesModulos"
                        TabelaQuery = TitleQuery & "	[PK_ProfessorSinteseModulo] INT IDENTITY PRIMARY KEY, " & _
                        "	[FK_Professor] [int] NULL, " & _
                        "	[FK_Matricula] [int] NULL, " & _
                        "	[FK_Turma] [int] NULL, " & _
                        "	[FK_Modulo] [int] NULL, " & _
                        "	[Periodo] [int] NULL, " & _
                        "	[AreaCurrNaoModular] [text] NULL, " & _
                        "	[AreaCurrModular] [text] NULL, " & _
                        "	[EducacaoMoral] [text] NULL, " & _
                        "	[EnriquecimentoCurricular] [text] NULL, " & _
                        "	[ApreciacaoGlobal] [text] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "P_ProfessorSintesesAvaliacaoModulo"
                        TabelaQuery = TitleQuery & " [PK_ProfessorSinteseAvaliacao] INT IDENTITY PRIMARY KEY, " & _
        " [FK_ParametroCurriculoModulo] [int] NULL," & _
        " [FK_Avaliacao] [int] NULL," & _
        " [FK_Alinea] [int] NULL," & _
        " [FK_LinhaMatriculaNota] [int] NULL," & _
        " [Periodo] [int] NULL," & _
        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)
                        Exit Select

                    Case "P_ProfessorSintesesDominiosAvaliacaoModulos"

                        TabelaQuery = TitleQuery & " [PK_ProfessorSinteseDominioAvaliacaoModulos] INT IDENTITY PRIMARY KEY, " & _
        " [FK_AreaParametroCurriculoModulo] [int] NULL ," & _
        "  [FK_Avaliacao] [int] NULL ," & _
        " [FK_LinhaMatriculaNotaModulo] [int] NULL, " & _
        " [Periodo] [int] NULL, " & _
        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "P_ProfessorSintesesDominiosAvaliacaoIntercalarModulos"
                        TabelaQuery = TitleQuery & " [PK_ProfessorSinteseDominioAvaliacaoIntercalarModulos] [int] IDENTITY(1,1) NOT NULL, " & _
                     " [FK_AreaParametroCurriculoModulo] [int] NULL, " & _
                        "[FK_Avaliacao] [int] NULL, " & _
                        "[FK_LinhaMatriculaNotasIntercalaresModulos] [int] NULL, " & _
                        "[Periodo] [int] NULL, " & _
                        LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "A_HabilitacoesProfij"
                        ' FK_Aluno, FK_Curso and NumeroAnos are NOT NULL. Step 2011.07 then adds
                        ' nullable columns to this table through CriaCampo.
                        TabelaQuery = TitleQuery & " PK_HabilitacoesProfij INT IDENTITY PRIMARY KEY , " & _
                            "FK_Aluno int NOT NULL, " & _
                            "FK_Curso int NOT NULL, " & _
                            "NumeroAnos int NOT NULL, " & _
                            LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "A_LinhaHabilitacaoDisciplina"
                        TabelaQuery = TitleQuery & " PK_LinhaHabilitacaoDisciplina INT IDENTITY PRIMARY KEY , " & _
                            "FK_HabilitacoesProfij int NOT NULL, " & _
                            "FK_Disciplina int NOT NULL, " & _
                            "FK_AnoEscolar int NOT NULL, " & _
                            "FK_Turma int NOT NULL, " & _
                            "TipoComponente varchar(50) NOT NULL, " & _
                            "FK_AvaliacaoQuantitativaQualitativa int NOT NULL," & _
                            LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "A_LinhaHabilitacaoModulo"
                        ' FK_Modulo and TipoComponente are NOT NULL here. Step 2011.13 sets
                        ' TipoComponente on existing rows according to whether FK_Modulo is 0.
                        TabelaQuery = TitleQuery & " PK_LinhaHabilitacaoModulo INT IDENTITY PRIMARY KEY , " & _
                             "FK_HabilitacoesProfij int NOT NULL, " & _
                             "FK_Modulo int NOT NULL, " & _
                             "FK_AnoEscolar int NOT NULL, " & _
                             "FK_Turma int NOT NULL, " & _
                             "TipoComponente varchar(50) NOT NULL, " & _
                             "FK_AvaliacaoQuantitativaQualitativa int NOT NULL," & _
                            LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "D_ConfiguracaoDiplomaProfij"
                        TabelaQuery = TitleQuery & " PK_ConfiguracaoDiplomaProfij INT IDENTITY PRIMARY KEY , " & _
                            "NamePositionX  Float NULL, " & _
                            "NamePositionY  Float NULL, " & _
                            "ParishPositionX Float NULL, " & _
                            "ParishPositionY Float NULL, " & _
                            "TownPositionX Float  NULL, " & _
                            "TownPositionY Float  NULL, " & _
                            "BirthDatePositionX Float NULL, " & _
                            "BirthDatePositionY Float NULL, " & _
                            "IdentificationDocumentNumberPositionX Float NULL, " & _
                            "IdentificationDocumentNumberPositionY Float NULL, " & _
                            "IdentificationDocumentLocalPositionX Float NULL, " & _
                            "IdentificationDocumentLocalPositionY Float NULL, " & _
                            "IdentificationDocumentDatePositionX Float  NULL, " & _
                            "IdentificationDocumentDatePositionY Float  NULL, " & _
                            "CourseNamePositionX Float NULL, " & _
                            "CourseNamePositionY Float NULL, " & _
                            "CourseLevelPositionX Float NULL, " & _
                            "CourseLevelPositionY Float NULL, " & _
                            "CourseTypePositionX Float NULL, " & _
                            "CourseTypePositionY Float NULL, " & _
                            "ApprovingAuthorityPositionPartOneX Float NULL, " & _
                            "ApprovingAuthorityPositionPartOneY Float NULL, " & _
                            "ApprovingAuthorityPositionPartTowX Float NULL, " & _
                            "ApprovingAuthorityPositionPartTowY Float NULL, " & _
                            "FinalAverageNumericPositionX Float  NULL, " & _
                            "FinalAverageNumericPositionY Float  NULL, " & _
                            "FinalAverageTextPositionX Float NULL, " & _
                            "FinalAverageTextPositionY Float NULL, " & _
                            "SchoolNamePositionX Float  NULL, " & _
                            "SchoolNamePositionY Float  NULL, " & _
                            "DateOfConclusionPositionDayX Float NULL, " & _
                            "DateOfConclusionPositionDayY Float NULL, " & _
                            "DateOfConclusionPositionMounthX Float   NULL,  " & _
                            "DateOfConclusionPositionMounthY Float   NULL,  " & _
                            "DateOfConclusionPositionYearX Float  NULL, " & _
                            "DateOfConclusionPositionYearY Float  NULL, " & _
                            "SheetPositionX Float NULL, " & _
                            "SheetPositionY Float NULL, " & _
                            "CertificateNumberPositionX Float NULL, " & _
                            "CertificateNumberPositionY Float NULL, " & _
                            "AcademicYearPositionX Float NULL, " & _
                            "AcademicYearPositionY Float NULL, " & _
                            "SeriePositionX Float NULL, " & _
                            "SeriePositionY Float NULL, " & _
                            LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "C_MediaAnoComponenteProfij"
                        TabelaQuery = TitleQuery & " [PK_MediaAnoComponenteProfij] INT IDENTITY PRIMARY KEY, " & _
                             " [FK_HabilitacoesProfij] [INT] NULL, " & _
                             " [FK_AnoEscolar] [INT] NULL, " & _
                             " [SocioCultural] [Float] NULL, " & _
                             " [Cientifica] [Float] NULL, " & _
                             " [Pratica] [Float] NULL, " & _
                             LastQuery
                        ExecuteSQL(Basico, TabelaQuery)

                    Case "D_ConfiguracaoCertificadoProfijFolha1"
                        TabelaQuery = TitleQuery & "PK_ConfiguracaoCertificadoProfijFolha1 INT IDENTITY PRIMARY KEY , NomeDiplomadoX Decimal NULL,NomeDiplomadoY Decimal NULL,ConcelhoDiplomadoX Decimal NULL,ConcelhoDiplomadoY Decimal NULL,DataNascimentoDiplomadoX Decimal NULL,DataNascimentoDiplomadoY Decimal NULL, NumeroCCX Decimal NULL,NumeroCCY Decimal NULL,LocalCCX Decimal NULL,LocalCCY Decimal NULL,DataCCX Decimal NULL,DataCCY Decimal NULL,EscolaX Decimal NULL,EscolaY Decimal NULL,ProfissaoX Decimal NULL,ProfissaoY Decimal NULL,TipoX Decimal NULL,TipoY  Decimal NULL, NivelX Decimal NULL,NivelY Decimal NULL,PortariaX Decimal NULL,PortariaY Decimal NULL,Posicao1 Decimal NULL,Posicao2 Decimal NULL,Posicao3 Decimal NULL,Posicao4 Decimal NULL,Posicao5 Decimal NULL,Posicao6 Decimal NULL,Posicao7 Decimal NULL,Posicao8 Decimal NULL,Posicao9 Decimal NULL,Posicao10  Decimal NULL,Posicao11 Decimal NULL, Posicao12 Decimal NULL,Posicao13 Decimal NULL,Posicao14 Decimal NULL,Posicao15  Decimal NULL,Posicao16 Decimal NULL,Posicao17 Decimal NULL,Posicao18  Decimal NULL,Posicao19 Decimal NULL,Posicao20 Decimal  NULL , Posicao21 Decimal  NULL,Posicao22 Decimal NULL,Posicao23 Decimal NULL,Posicao24 Decimal NULL,Posicao25 Decimal NULL,Posicao26 Decimal NULL,Posicao27 Decimal NULL,Posicao28 Decimal NULL,Posicao29 Decimal NULL , PosicaoDominioFormacaoY  Decimal NULL ,PosicaoClassicacaoY  Decimal NULL,  PosicaoDuracaoY  Decimal NULL ," & LastQuery

                        ExecuteSQL(Basico, TabelaQuery)

                    Case "D_ConfiguracaoCertificadoProfijFolha2"
                        TabelaQuery = TitleQuery & "PK_ConfiguracaoCertificadoProfijFolha2 INT IDENTITY PRIMARY KEY , DataPAFX Decimal NULL,DataPAFY Decimal NULL,NotaPAFX Decimal NULL,NotaPAFY Decimal NULL,DataConclusaoX Decimal NULL,DataConclusaoY Decimal NULL, MediaFinalX Decimal NULL,MediaFinalY Decimal NULL,LocalCertificadoX Decimal NULL,LocalCertificadoY Decimal NULL,DiaDataCertificadoX Decimal NULL,DiaDataCertificadoY Decimal NULL,MesDataCertificadoX Decimal NULL,MesDataCertificadoY Decimal NULL,AnoDataCertificadoX Decimal NULL,AnoDataCertificadoY Decimal NULL,Posicao1 Decimal NULL,Posicao2 Decimal NULL,Posicao3 Decimal NULL,Posicao4 Decimal NULL,Posicao5 Decimal NULL,Posicao6 Decimal NULL,Posicao7 Decimal NULL,Posicao8 Decimal NULL,Posicao9 Decimal NULL,Posicao10  Decimal NULL,Posicao11 Decimal NULL, Posicao12 Decimal NULL,Posicao13 Decimal NULL,Posicao14 Decimal NULL,Posicao15  Decimal NULL,Posicao16 Decimal NULL,Posicao17 Decimal NULL,Posicao18  Decimal NULL,Posicao19 Decimal NULL,Posicao20 Decimal  NULL , Posicao21 Decimal  NULL,Posicao22 Decimal NULL,Posicao23 Decimal NULL,Posicao24 Decimal NULL,Posicao25 Decimal NULL,Posicao26 Decimal NULL,Posicao27 Decimal NULL,Posicao28 Decimal NULL,Posicao29 Decimal NULL , Posicao30 Decimal  NULL,Posicao31 Decimal NULL,Posicao32 Decimal NULL,Posicao33 Decimal NULL,Posicao34 Decimal NULL,Posicao35 Decimal NULL,Posicao36 Decimal NULL  ,Posicao37 Decimal NULL  ,Posicao38 Decimal NULL  , PosicaoDominioFormacaoY  Decimal NULL ,PosicaoClassicacaoY  Decimal NULL,  PosicaoDuracaoY  Decimal NULL , PosicaoNivelProfissionalX Decimal NULL, PosicaoNivelProfissionalY Decimal NULL," & LastQuery

                        ExecuteSQL(Basico, TabelaQuery)
                    ' Unknown names end here: no table is created and nothing is logged.
                    Case Else
                        Exit Sub
                End Select


            Catch Ex As Exception
                ' The table name goes into the error type, so the returned list shows which table
                ' failed.
                EscreveLogErro("Criar Tabela '" & NomeTabela & "'", Ex.Message)
            End Try


        End Sub
        ''' <summary>
        ''' Returns False without building anything when the table already exists. Otherwise it
        ''' builds a CREATE TABLE with an identity key, the given columns and the four audit
        ''' columns, then returns True.
        ''' </summary>
        Private Function CriaTabela(ByVal tabela As String, schema As Dictionary(Of String, String)) As Boolean
            If (VerificaExisteTabela(tabela)) Then Return False

            ' Split takes the text before the first underscore, and Replace removes every
            ' occurrence of that prefix. "P_GrupoAulasConjuntasModulos" gives
            ' PK_GrupoAulasConjuntasModulos. A name without an underscore gives a prefix of the
            ' whole name plus "_", which matches nothing and leaves the name as is.
            Dim prefix As String = Split(tabela, "_")(0) & "_"

            Dim newQuery As String = "CREATE TABLE [dbo].[" & tabela & "] " & _
                                     "(PK_" & Replace(tabela, prefix, "") & " INT IDENTITY PRIMARY KEY"
            ' Each entry becomes "name type". The value goes in as written, so it must carry its
            ' own nullability, as in " INT NOT NULL ".
            For Each campo As KeyValuePair(Of String, String) In schema
                newQuery &= ", " & campo.Key & " " & campo.Value
            Next
            newQuery &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

            X(Basico, newQuery, EmptyParam)

            Return True
        End Function
        ''' <summary>
        ''' Returns False when an official course already exists with the same Nome, DecretoLei,
        ''' SaidaProfissional, FK_NivelEnsino and Codigo_Interno and FK_TipoAvaliacao 1. Otherwise
        ''' it inserts the course and returns True. Callers add matrix rows only on True.
        ''' </summary>
        Private Function CriaCurriculosProfij(ByVal nomeCurso As String, ByVal saidaPro As String, ByVal fkCEFAreaFormacao As Integer, ByVal codigoInterno As Integer, ByVal idnivelEnsino As Integer, ByVal codigoMISI As Integer, Optional ByVal curriculoDosAcores As Integer = 0) As Boolean
            nomeCurso = Replace(nomeCurso, "'", "''")
            saidaPro = Replace(saidaPro, "'", "''")
            ' Fixed decree text used in both the lookup and the insert, so a course made here is
            ' found again only with this same string.
            Dim nomeDecreto As String = "Resolução Nº 216/97"
            Dim query As String = "SELECT PK_Curso FROM C_Curso WHERE Nome = '" & nomeCurso & "' AND DecretoLei = '" & nomeDecreto & "' AND SaidaProfissional = '" & saidaPro & "' AND FK_NivelEnsino = " & idnivelEnsino & " AND CursoOficial <> 0 AND FK_TipoAvaliacao = 1 AND Codigo_Interno = " & codigoInterno & " GROUP BY PK_Curso"
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            If tabela.Rows.Count > 0 Then
                Return False
            End If
            ' Inserts with FK_Escola 1, CursoOficial 1, FK_TipoAvaliacao 1, an empty Abreviatura
            ' and both AnoLectivo fields 0. FK_CEFAreaFormacao receives codigoMISI. The two texts
            ' had their quotes doubled above, and the numeric arguments are Integers.
            query = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional,  CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) VALUES ('" & nomeCurso & "', '', 1, GETDATE(), 'INOVAR-TRUNCATURA', '" & nomeDecreto & "', " & idnivelEnsino & ", 1, 1, " & codigoMISI & ", " & codigoInterno & ", '" & saidaPro & "', " & curriculoDosAcores & " , 0, 0)"
            ExecuteSQL(Basico, query)
            Return True
        End Function
        ''' <summary>
        ''' Visits every non-official course with the code, at any level. It adds the discipline
        ''' when that course has no row for it, without comparing hours or categories, then one
        ''' distribution row per year of the course's level.
        ''' </summary>
        Private Sub CriaMatrizEDistribuicaoCurricularCursoNaoOficial(ByVal codigoInterno As Integer, ByVal ordem As Integer, ByVal fkDisciplina As Integer, ByVal categoria As String, ByVal subCategoria As String, ByVal fkGrupoOpcaoDisciplinar As Integer, ByVal cargaHorariaTotal As Integer)
            categoria = Replace(categoria, "'", "''")
            subCategoria = Replace(subCategoria, "'", "''")
            ' CursoOficial = 0 selects only non-official courses. The level is not filtered, so
            ' every year mapping in the Select below can apply.
            Dim query = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE CursoOficial = 0 AND  Codigo_Interno = " & codigoInterno
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            'Se existir algum curso 
            If tabela.Rows.Count = 0 Then Exit Sub

            Dim fkcurso
            Dim fkNivelE
            For Each row In tabela.Rows
                fkcurso = row("PK_Curso")
                fkNivelE = row("FK_NivelEnsino")
                query = "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & fkcurso & ") " & _
                        "AND (FK_Disciplina = " & fkDisciplina & ") " & _
                        "GROUP BY PK_MatrizCurricular) " & _
                        "INSERT INTO C_MatrizCurricular " & _
                        "(FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal,DisciplinaActiva) " & _
                        "VALUES (" & fkcurso & ", " & ordem & ", " & fkDisciplina & ", '" & categoria & "', '" & subCategoria & "', GETDATE(), " & _
                        "'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ",1)"
                ' The yearly rows are built only when this call reports a positive count for the
                ' guarded insert. A skipped insert gives -1.
                If ExecuteNonQuery(Basico, query) <= 0 Then Continue For

                'Vai buscar o id da matriz curricular criada
                query = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular"
                ' Reads the new row's key as the highest PK_MatrizCurricular in the whole table.
                ' CriaMatrizEDistribuicaoCurricular, by contrast, limits the MAX to the course.
                Dim fkMatrizCurricular As Integer = GetDataSet(Basico, query).Tables(0).Rows(0)(0)

                Dim ListaDeAnos As List(Of Integer) = New List(Of Integer)

                ' Same level-to-years mapping as CriaDistribuicao. A level outside 18 to 21 gives
                ' no years, so no distribution batch is sent.
                Select Case fkNivelE

                    Case 18
                        ListaDeAnos.Add(32)
                    Case 19
                        ListaDeAnos.Add(33)
                        ListaDeAnos.Add(34)
                    Case 20
                        ListaDeAnos.Add(35)
                    Case 21
                        ListaDeAnos.Add(36)
                        ListaDeAnos.Add(37)
                        ListaDeAnos.Add(38)
                End Select

                'Adicionar disciplinas na tabela C_DistribuicaoCurricular
                Dim dia = 1
                query = ""
                For Each Ano As Integer In ListaDeAnos
                    query &= "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & fkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & Ano & ") " & _
                            "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                            "VALUES (" & fkMatrizCurricular & ", " & fkEscola & ", " & Ano & ", " & dia & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                    dia += 1
                Next

                If query <> "" Then ExecuteSQL(Basico, query)
            Next
        End Sub
        ''' <summary>
        ''' Main matrix helper. It finds the course by code and level, inserts the matrix row unless
        ''' an identical one exists, and then adds a distribution row for this school for each year
        ''' of the course's level. It does nothing when no course matches, and no distribution rows
        ''' are added when the row already existed.
        ''' </summary>
        Private Sub CriaMatrizEDistribuicaoCurricular(ByVal codigoInterno As Integer, ByVal ordem As Integer, ByVal fkDisciplina As Integer, ByVal categoria As String, ByVal subCategoria As String, ByVal fkGrupoOpcaoDisciplinar As Integer, ByVal cargaHorariaTotal As Integer, ByVal fk_nivel As Integer)
            categoria = Replace(categoria, "'", "''")
            subCategoria = Replace(subCategoria, "'", "''")
            ' Matching on both code and level lets one code exist at different levels, as 245 to
            ' 253 and 254 to 260 do for the same trades.
            Dim query = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE Codigo_Interno = " & codigoInterno & " AND FK_NivelEnsino = " & fk_nivel
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            'Se existir algum curso 
            If tabela.Rows.Count = 0 Then Exit Sub

            ' Only the first course row is used, even if several share the code and level.
            Dim fkcurso As Integer = tabela.Rows(0)("PK_Curso")
            Dim fkNivelE As Integer = tabela.Rows(0)("FK_NivelEnsino")
            ' The check compares discipline, hours, Categoria and SubCategoria, so a call that
            ' differs only in hours inserts a second row for the same discipline. Ordem and the
            ' group value are not compared.
            query = "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & fkcurso & ") " & _
                    "AND (FK_Disciplina = " & fkDisciplina & ") AND (CargaHorariaTotal = " & cargaHorariaTotal & ") AND (Categoria = '" & categoria & "') " & _
                    "AND (SubCategoria = '" & subCategoria & "') " & _
                    "GROUP BY PK_MatrizCurricular) " & _
                    "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal,DisciplinaActiva) " & _
                    "VALUES (" & fkcurso & ", " & ordem & ", " & fkDisciplina & ", '" & categoria & "', '" & subCategoria & "', GETDATE(), " & _
                    "'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ",1)"
            ' A skipped guarded insert returns -1 and ends the call. Distribution rows are
            ' therefore built only for a matrix row inserted now, and missing years of an existing
            ' row are never filled here.
            If ExecuteNonQuery(Basico, query) <= 0 Then Exit Sub
            ' Takes the course's highest PK_MatrizCurricular as the row just inserted.
            query = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular WHERE FK_Curso = " & fkcurso
            Dim fkMatrizCurricular As Integer = GetDataSet(Basico, query).Tables(0).Rows(0)(0)


            Dim ListaDeAnos As List(Of Integer) = New List(Of Integer)

            ' Level 19 gives years 33 and 34, so a course at that level gets two distribution rows
            ' for each new matrix row.
            Select Case fkNivelE
                Case 18
                    ListaDeAnos.Add(32)
                Case 19
                    ListaDeAnos.Add(33)
                    ListaDeAnos.Add(34)
                Case 20
                    ListaDeAnos.Add(35)
                Case 21
                    ListaDeAnos.Add(36)
                    ListaDeAnos.Add(37)
                    ListaDeAnos.Add(38)
            End Select

            'Adicionar disciplinas na tabela C_DistribuicaoCurricular
            Dim dia = 1
            ' Example: for level 21 the batch holds three guarded inserts, for years 36, 37 and 38
            ' with Ordem 1, 2 and 3, all for fkEscola. They run together in one ExecuteSQL call.
            query = ""
            For Each Ano As Integer In ListaDeAnos
                query &= "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & fkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & Ano & ") " & _
                        "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                        "VALUES (" & fkMatrizCurricular & ", " & fkEscola & ", " & Ano & ", " & dia & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                dia += 1
            Next

            If query <> "" Then ExecuteSQL(Basico, query)
        End Sub
        ''' <summary>
        ''' Variant for official courses found by code alone. It takes the first course with
        ''' CursoOficial set, at any level, and inserts only when that course has no row for the
        ''' discipline at all, whatever its hours or categories.
        ''' </summary>
        Private Sub CriaMatrizEDistribuicaoCurricular2(ByVal codigoInterno As Integer, ByVal ordem As Integer, ByVal fkDisciplina As Integer, ByVal categoria As String, ByVal subCategoria As String, ByVal fkGrupoOpcaoDisciplinar As Integer, ByVal cargaHorariaTotal As Integer)
            categoria = Replace(categoria, "'", "''")
            subCategoria = Replace(subCategoria, "'", "''")
            ' No level filter here, so the level used for the years below is whatever the first
            ' matching course carries.
            Dim query = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE CursoOficial <> 0 AND Codigo_Interno = " & codigoInterno
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            'Se existir algum curso 
            If tabela.Rows.Count = 0 Then Exit Sub

            Dim fkcurso As Integer = tabela.Rows(0)("PK_Curso")
            Dim fkNivelE As Integer = tabela.Rows(0)("FK_NivelEnsino")
            ' Only course and discipline are compared. A discipline already present with other
            ' hours blocks the insert, as for disciplines 13 to 16 on courses 250 and 258.
            query = "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & fkcurso & ") " & _
                    "AND (FK_Disciplina = " & fkDisciplina & ") GROUP BY PK_MatrizCurricular) " & _
                    "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal,DisciplinaActiva) " & _
                    "VALUES (" & fkcurso & ", " & ordem & ", " & fkDisciplina & ", '" & categoria & "', '" & subCategoria & "', GETDATE(), " & _
                    "'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ",1)"
            If ExecuteNonQuery(Basico, query) <= 0 Then Exit Sub
            ' Reads the new row's key as the table-wide maximum PK_MatrizCurricular, without
            ' filtering by course.
            query = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular"
            Dim fkMatrizCurricular As Integer = GetDataSet(Basico, query).Tables(0).Rows(0)(0)


            Dim ListaDeAnos As List(Of Integer) = New List(Of Integer)

            Select Case fkNivelE
                Case 18
                    ListaDeAnos.Add(32)
                Case 19
                    ListaDeAnos.Add(33)
                    ListaDeAnos.Add(34)
                Case 20
                    ListaDeAnos.Add(35)
                Case 21
                    ListaDeAnos.Add(36)
                    ListaDeAnos.Add(37)
                    ListaDeAnos.Add(38)
            End Select

            'Adicionar disciplinas na tabela C_DistribuicaoCurricular
            Dim dia = 1
            query = ""
            For Each Ano As Integer In ListaDeAnos
                query &= "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & fkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & Ano & ") " & _
                        "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                        "VALUES (" & fkMatrizCurricular & ", " & fkEscola & ", " & Ano & ", " & dia & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                dia += 1
            Next

            If query <> "" Then ExecuteSQL(Basico, query)
        End Sub
        ''' <summary>
        ''' Creates the discipline with the exact PK given, so matrix rows can name it by number. If
        ''' any row already has that PK, nothing changes, even when the existing names differ. The
        ''' remaining texts have their quotes doubled before being concatenated.
        ''' </summary>
        Private Sub CriaNovasDisciplinas(ByVal IDDisciplina As Integer, ByVal Disciplina As String, ByVal NomeRed As String, ByVal Abrev As String, Optional Oficial As Integer = 1)
            Disciplina = Replace(Disciplina, "'", "''")
            NomeRed = Replace(NomeRed, "'", "''")
            Abrev = Replace(Abrev, "'", "''")
            Dim query As String = ""
            ' Only the PK is checked; a discipline with the same name under another id does not
            ' count.
            query = "SELECT PK_Disciplina FROM C_Disciplina WHERE (PK_Disciplina = " & IDDisciplina & ") GROUP BY PK_Disciplina"
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            'cria disciplina
            If tabela.Rows.Count = 0 Then
                ' IDENTITY_INSERT is switched on in the same batch as the insert, because the
                ' insert sets the PK column explicitly.
                query = "SET IDENTITY_INSERT C_Disciplina ON; "
                query &= "INSERT INTO C_Disciplina (PK_Disciplina, NomeExtenso, NomeReduzido, Sigla, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Oficial) VALUES (" & IDDisciplina & ", '" & Disciplina & "', '" & NomeRed & "', '" & Abrev & "', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & Oficial & ") "
                ExecuteSQL(Basico, query)
                query = "SET IDENTITY_INSERT C_Disciplina OFF"
                ExecuteSQL(Basico, query)
            End If
        End Sub
        ''' <summary>
        ''' Matches base tables by name only, in any schema, so a view with the name does not count.
        ''' </summary>
        Private Function VerificaExisteTabela(ByVal nomeTabela As String) As Boolean
            nomeTabela = Replace(nomeTabela, "'", "''")
            Dim query As String = "SELECT * "
            query &= "FROM INFORMATION_SCHEMA.TABLES "
            query &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & nomeTabela & "') "
            query &= "ORDER BY TABLE_TYPE "
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            If tabela.Rows.Count = 0 Then Return False Else Return True
        End Function
        ''' <summary>
        ''' Runs the SELECT text as given, with no parameters; every value is concatenated by the
        ''' callers. The adapter opens and closes its own connection during Fill. Callers read
        ''' Tables(0), which Fill adds for a SELECT even when no row comes back.
        ''' </summary>
        Private Function GetDataSet(connectionString As String, query As String) As DataSet
            ' Fill the DataSet.
            Dim ds As DataSet = New DataSet()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter(query, connectionString)
            ' An error in the query is thrown from Fill and passes up to the caller's handler, in
            ' Actualiza or CriaTabela.
            adapter.Fill(ds)
            Return ds
        End Function
        ''' <summary>
        ''' Opens a new connection for each call and disposes it, so consecutive calls share no
        ''' session or transaction. The affected-row count is discarded; ExecuteNonQuery below is
        ''' the helper that returns it.
        ''' </summary>
        Private Sub ExecuteSQL(connectionString As String, query As String)
            Using myConn As SqlConnection = New SqlConnection(connectionString)
                Using myCommand As SqlCommand = New SqlCommand(query, myConn)
                    myConn.Open()
                    myCommand.ExecuteNonQuery()
                End Using
            End Using
        End Sub
        ''' <summary>
        ''' Returns False without change when the column exists and True after adding it. Tamanho is
        ''' the full type text and may carry nullability, as in "VARCHAR(100) NULL".
        ''' CriaCamposHoraInicioHoraDeTermo uses the result to decide whether to copy values in.
        ''' </summary>
        Private Function CriaCampo(ByVal Campo As String, ByVal Tabela As String, ByVal Tamanho As String) As Boolean

            ' Se o campo ja existir, sai
            If VerificaExisteCampoTabela(Tabela, Campo) Then Return False

            ' Without a NULL or NOT NULL in Tamanho, the server's default nullability applies to
            ' the new column.
            Dim Query = "ALTER TABLE " & Tabela & " ADD " & Campo & "  " & Tamanho & " "
            ExecuteSQL(Basico, Query)

            Return True

        End Function
        ''' <summary>
        ''' Matches by table and column name in any schema.
        ''' </summary>
        Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean
            nomeTabela = Replace(nomeTabela, "'", "''")
            Campo = Replace(Campo, "'", "''")
            Dim query As String = "SELECT * "
            query &= "FROM INFORMATION_SCHEMA.COLUMNS "
            query &= "WHERE (TABLE_NAME = '" & nomeTabela & "') AND (COLUMN_NAME = '" & Campo & "') "
            Dim tabela As DataTable
            Dim ds As DataSet = GetDataSet(Basico, query)
            tabela = ds.Tables(0)
            If tabela.Rows.Count = 0 Then Return False Else Return True
        End Function
        ''' <summary>
        ''' Checks for the exact version text for the current fkEscola, so it gives the right answer
        ''' only after Actualiza has set that field.
        ''' </summary>
        Private Function VerificaVersaoJaExiste(ByVal versao As String) As Boolean

            versao = Replace(versao, "'", "''")
            Return (ExecuteSQLScalar(Basico, "SELECT COUNT(Versao) FROM D_VersaoProfij WHERE FK_Escola = " & fkEscola & " AND Versao = '" & versao & "'") > 0)

        End Function
        ''' <summary>
        ''' Returns the first column of the first row as an Integer, or 0 for a blank query without
        ''' opening a connection. A statement with no result set, such as the UPDATE and DELETE
        ''' calls here, gives Nothing, which CInt turns into 0. A timeOut above 0 replaces the
        ''' command's default timeout.
        ''' </summary>
        Private Function ExecuteSQLScalar(connectionString As String, query As String, Optional timeOut As Integer = 0) As Integer

            Dim Return_Value As Integer = 0

            ' Trim means a query of only spaces also returns 0 without touching the database.
            If Trim(query) = "" Then
                Return 0
            End If

            Using myConn As SqlConnection = New SqlConnection(connectionString)
                Using myCommand As SqlCommand = New SqlCommand(query, myConn)
                    If timeOut > 0 Then
                        myCommand.CommandTimeout = timeOut
                    End If
                    myConn.Open()
                    ' Used for COUNT results here. A DBNull in the first cell would make CInt
                    ' throw, and the exception would pass up to the caller.
                    Return_Value = CInt(myCommand.ExecuteScalar)
                End Using
            End Using

            Return Return_Value

        End Function
        ''' <summary>
        ''' Returns the rows affected by the batch, or 0 for a blank query. The timeout rule is the
        ''' same as in ExecuteSQLScalar.
        ''' </summary>
        Private Function ExecuteNonQuery(connectionString As String, query As String, Optional timeOut As Integer = 0) As Integer

            Dim Return_Value As Integer = 0

            If Trim(query) = "" Then
                Return 0
            End If

            Using myConn As SqlConnection = New SqlConnection(connectionString)
                Using myCommand As SqlCommand = New SqlCommand(query, myConn)
                    If timeOut > 0 Then
                        myCommand.CommandTimeout = timeOut
                    End If
                    myConn.Open()
                    ' When an IF NOT EXISTS guard skips its insert and nothing else in the batch
                    ' changes rows, the result is -1. The matrix helpers treat that the same as 0.
                    Return_Value = myCommand.ExecuteNonQuery
                End Using
            End Using

            Return Return_Value

        End Function
    End Class
End Namespace
