Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.QuestionariosCommonObjects

Namespace LorroTix.Tests

    ''' <summary>
    ''' Covers AnonimizadorBDs against SqlServerStandIn and, in memory, the questionnaire and answer
    ''' objects.
    ''' </summary>
    Public Class RestTests

        Private Const Procedimento As String = "dbo.sp_RGPD_Anonimizador_irreversivel"

        <Fact>
        Public Sub UpdateScriptInstallsTheHelperFunctionsAndTheProcedureBatchByBatch()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Ident, server.ConnectionString("Ident"))
                Dim result = AnonimizadorBDs.UpdateScript(BdItem.Ident)
                ' Item1 is the success flag. Item2 is the message, shown as the assertion text
                ' when Item1 is False.
                Assert.True(result.Item1, result.Item2)
                Dim sent = server.Statements().Select(Function(e) e.Text).ToList()
                ' There are six batches: four helper-function batches (the MISI test shows the
                ' same four without a script), then the drop-if-exists and the create of the
                ' procedure.
                Assert.Equal(6, sent.Count)
                ' Every batch is wrapped in EXEC('...'), so quotes inside it are doubled, as in
                ' ''Aluno'' below.
                Assert.All(sent, Sub(t) Assert.StartsWith("EXEC('", t))
                Assert.StartsWith("EXEC('CREATE FUNCTION dbo.fn_RGPD_Texto", sent(1))
                ' Dropping before creating lets UpdateScript run again on a database that already
                ' has the procedure.
                Assert.StartsWith("EXEC('IF OBJECT_ID(''" & Procedimento & "'', ''P'') IS NOT NULL DROP PROCEDURE " & Procedimento, sent(4))
                Assert.StartsWith("EXEC('CREATE PROCEDURE " & Procedimento, sent(5))
                ' Names are replaced by text built from a label and the row key, so the change
                ' cannot be undone.
                Assert.Contains("UPDATE dbo.I_IdentAluno SET NOME = dbo.fn_RGPD_Texto(''Aluno'', PK_IdentAluno)", sent(5))
                Assert.Contains("UPDATE dbo.D_EncarregadoEducacao", sent(5))
                Assert.True(server.Statements().All(Function(e) e.Database = "Ident"))
            End Using
        End Sub

        <Fact>
        Public Sub EveryDatabaseThatTheUpdateStepsHandOverHasAScript()
            ' Eleven databases; each must have its own procedure script.
            Dim bds = {BdItem.Ident, BdItem.iNovar_Ident, BdItem.Gallerex, BdItem.Utilizador_Gallerex, BdItem.Imagens, BdItem.Pessoal,
                       BdItem.Efa, BdItem.InovarMais, BdItem.Educacao_Formacao_Adultos, BdItem.Aluno, BdItem.R}
            Using server As New SqlServerStandIn()
                For Each bd In bds
                    ' Each database gets its own catalog name, so the Database of each log entry
                    ' shows which script it belongs to.
                    SQL.SetConnectionString(bd, server.ConnectionString(bd.ToString()))
                    Dim result = AnonimizadorBDs.UpdateScript(bd)
                    Assert.True(result.Item1, bd.ToString() & ": " & result.Item2)
                Next
                ' The line feed after the name separates the CREATE batches from the DROP batches,
                ' which mention the name after "DROP PROCEDURE".
                Dim procs = server.Statements().Where(Function(e) e.Text.StartsWith("EXEC('CREATE PROCEDURE " & Procedimento & vbLf)).ToList()
                ' There must be one procedure per database, in loop order. A missing or extra
                ' script breaks the sequence comparison.
                Assert.Equal(bds.Select(Function(b) b.ToString()), procs.Select(Function(e) e.Database))
                Assert.All(procs, Sub(e) Assert.Contains("UPDATE dbo.", e.Text))
            End Using
        End Sub

        <Fact>
        Public Sub UpdateScriptReportsADatabaseWithoutAScriptAndCreatesNoProcedure()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.MISI, server.ConnectionString("MISI"))
                Dim result = AnonimizadorBDs.UpdateScript(BdItem.MISI)
                Assert.False(result.Item1)
                ' The message is the database name, the text and a trailing newline, which is the
                ' format Erro collects later.
                Assert.Equal("MISI - Não têm um script de anonimização" & Environment.NewLine, result.Item2)
                ' The helper functions are still installed before the missing script is found.
                Assert.Equal(4, server.Statements().Count) ' only the helper functions
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.Contains("PROCEDURE"))
            End Using
        End Sub

        <Fact>
        Public Sub RunChecksTheMarkerUnlessForcedAndReportsAMissingProcedure()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Gallerex, server.ConnectionString("Gallerex"))
                ' The stand-in answers with no rows: the database is not marked and has no procedure.
                Dim an As New AnonimizadorBDs({BdItem.Gallerex})
                Assert.False(an.Run())
                Assert.Equal("Gallerex - Não têm um script de anonimização" & Environment.NewLine, an.Erro)
                Dim sent = server.Statements().Select(Function(e) e.Text).ToList()
                ' Unforced, Run sends two statements: the marker table check, then the procedure
                ' existence check.
                Assert.Equal(2, sent.Count)
                Assert.EndsWith("(TABLE_NAME = '_BDAnonimizada')", sent(0))
                Assert.Equal("SELECT OBJECT_ID('" & Procedimento & "', 'P') AS ID", sent(1))

                Assert.False(an.Run(forcar:=True))
                ' Forcing skips the marker check, so one statement is added.
                Assert.Equal(3, server.Statements().Count) ' forced: no marker check, only the procedure check
                Assert.StartsWith("SELECT OBJECT_ID(", server.Statements().Last().Text)
                ' With the procedure reported missing, the procedure is never executed and no
                ' marker table is created.
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.Contains("EXEC " & Procedimento) OrElse e.Text.Contains("CREATE TABLE"))
            End Using
        End Sub

        <Fact>
        Public Sub RunReportsADatabaseWithoutConnectionAndStillChecksTheOthers()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Gallerex, server.ConnectionString("Gallerex"))
                ' An empty connection string makes Hub fail before any statement is sent.
                SQL.SetConnectionString(BdItem.Hub, "")
                Dim an As New AnonimizadorBDs({BdItem.Hub, BdItem.Gallerex})
                Assert.False(an.Run())
                ' Errors pile up in Erro in the order the databases were given, one line each.
                ' Hub's failure does not stop the Gallerex check.
                Assert.StartsWith("Hub - ConnectionString não inicializada" & Environment.NewLine & "Gallerex - Não têm", an.Erro)
                ' Both statements belong to Gallerex.
                Assert.Equal(2, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub QuestionnaireTakesAnswersWithHistoryAndKeepsALocationAsJson()
            Dim q As New QQuestionario With {.ID = "q1", .Titulo = "Ficha"}
            q.Seccoes.Add(QSeccao.BuildSeccaoComPerguntaComSimNao(1, "Saude", "Qual?", "s1", "p1", "p2", True))
            ' p3 is added to a section named Morada, which GetSeccao finds on the next line.
            q.AddPergunta(New QPergunta("p3", 0, "Residencia", "Morada", QTipoDeResposta.DistritoConcelhoFreguesia), True)
            q.RemoveAndAddPergunta(q.GetPergunta("p2"), q.GetSeccao("Morada"), True)
            ' p2 leaves Saude and is listed after p3 in Morada.
            Assert.Equal({"p1", "p3", "p2"}, q.GetPerguntas().Select(Function(p) p.ID))
            Assert.Equal({"Sim", "Não"}, q.GetPergunta("p1").OpcoesDeResposta.Select(Function(o) o.Valor))
            ' Set again under its ID, a question takes the stored one's place.
            Dim p1 As New QPergunta("p1", 1, "Qual agora?", "Saude")
            ' SetPergunta returns True once a question with that ID has been replaced.
            Assert.True(q.SetPergunta(p1, False))
            Assert.Same(p1, q.GetPergunta("p1"))
            ' Moved to a section it does not hold yet, a question goes to a new section of that name.
            q.RemoveAndAddPergunta(q.GetPergunta("p3"), New QSeccao With {.Nome = "Contacto", .Ordem = 3}, True)
            Assert.Equal("p3", q.GetSeccao("Contacto").Perguntas.Single().ID)

            Dim respostas As New QQuestionarioRespostas With {.IDQuestionario = q.ID}
            Dim ana As New QUtilizador(5, "Ana")
            Dim local As New NaturalidadeResidencia With {.Distrito = "Lisboa", .IdDistrito = 11}
            ' A location is stored as JSON in ValorText, as serialized by NaturalidadeResidencia.
            respostas.Apply("p3", "Residencia", New List(Of QResposta) From {New QResposta With {.ValorText = NaturalidadeResidencia.Serialize(local)}}, ana)
            respostas.Apply("p1", "Saude", New List(Of QResposta) From {New QResposta With {.ValorText = "1"}}, ana)
            respostas.Apply("p1", "Saude", New List(Of QResposta) From {New QResposta With {.ValorText = "2"}}, ana)

            Assert.True(respostas.ExisteResposta("p1", "2"))
            Dim historico = respostas.Historico.Single(Function(h) h.IDPergunta = "p1")
            ' The first Apply for a question logs Criada. A later Apply with a different value
            ' logs Alterada in the same history entry.
            Assert.Equal("Criada Alterada", String.Join(" ", historico.Accoes.Select(Function(a) a.Accao)))
            ' The text of an action ends with " por " and the user's name.
            Assert.EndsWith(" por Ana", historico.Accoes(1).ToString())
            Dim json = respostas.GetRespostasOrEmpty("p3").Single().ValorText
            ' All six properties are written: empty strings for the missing names and 0 for the
            ' missing ids.
            Assert.Equal("{""Distrito"":""Lisboa"",""Concelho"":"""",""Freguesia"":"""",""IdDistrito"":11,""IdConcelho"":0,""IdFreguesia"":0}", json)
            Dim lido = NaturalidadeResidencia.Deserialize(json)
            Assert.Equal({"Lisboa", "11"}, {lido.Distrito, lido.IdDistrito.ToString()})
        End Sub

        <Fact>
        Public Sub AnUnchangedAnswerAndAnEmptyFirstAnswerLeaveNoHistory()
            Dim respostas As New QQuestionarioRespostas()
            Dim ana As New QUtilizador(5, "Ana")
            ' An empty first answer still creates the key for p1 but logs no history.
            respostas.Apply("p1", "", New List(Of QResposta)(), ana)
            respostas.Apply("p2", "", New List(Of QResposta) From {New QResposta With {.ValorText = "A"}, New QResposta With {.ValorText = "B"}}, ana)
            ' The same answers in another order count as unchanged, so p2 keeps a single Criada
            ' action.
            respostas.Apply("p2", "", New List(Of QResposta) From {New QResposta With {.ValorText = "B"}, New QResposta With {.ValorText = "A"}}, ana)
            Assert.True(respostas.Respostas.ContainsKey("p1"))
            Assert.Equal(QTipoAccaoLog.Criada, Assert.Single(Assert.Single(respostas.Historico).Accoes).Accao)
        End Sub

        <Fact>
        Public Sub MissingJsonValuesSurviveARoundTripAndPostalCodesSplit()
            ' Nothing serializes to an empty string, and blank text deserializes to Nothing.
            Assert.Equal("", NaturalidadeResidencia.Serialize(Nothing))
            Assert.Null(NaturalidadeResidencia.Deserialize(" "))
            Assert.Null(QRespostaFile.Deserialize(QRespostaFile.Serialize(Nothing)))
            Dim f = QRespostaFile.Deserialize(QRespostaFile.Serialize(New QRespostaFile With {.Id = 3, .Name = "a.pdf"}))
            Assert.Equal({"3", "a.pdf"}, {f.Id.ToString(), f.Name})
            ' The code splits at the hyphen and the first space into prefix, suffix and place
            ' name.
            Assert.Equal(Tuple.Create("1000", "001", "Lisboa Centro"), QResposta.GetDadosCodigoPostalFromString("1000-001 Lisboa Centro"))
        End Sub

    End Class
End Namespace
