Imports System.Reflection
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.EFAOrmModel
Imports LorroTix.DataAcessFactorys

Namespace LorroTix.Tests

    ''' <summary>
    ''' Each test first repoints process-wide Shared settings (connection strings, SubSonic
    ''' providers, the OrmLite factory) at its own server through UseEfa, because EFA code reads
    ''' those settings and would otherwise reach whatever an earlier test left there.
    ''' </summary>
    Public Class EFATests

        ' Points every way the EFA code reaches its databases at the server: the EFA database as "EFA" (SQL helpers under
        ' its several names, the SubSonic provider and its connection string, the OrmLite factory) and the Formações
        ' Modulares one as "FModulares"; empties EFAHelper's cache of recorded versions.
        Private Shared Sub UseEfa(server As SqlServerStandIn)
            ' A single "EFA" connection string serves all the EFA-side settings, and only the
            ' Formações Modulares field gets "FModulares", so the Database of each entry in
            ' server.Statements() tells which of the two databases a statement went to.
            Dim cs = server.ConnectionString("EFA")
            For Each bd In {BdItem.EFA, BdItem.InovarMais, BdItem.Cof, BdItem.INOVAR}
                SQL.SetConnectionString(bd, cs)
            Next
            SubSonic.DataService.GetInstance("SubSonicProviderEFA").SetDefaultConnectionString(cs)
            ' These are public Shared fields, so they are written by reflection with Nothing as
            ' the target; GetField without flags finds public members only, and a renamed field
            ' makes GetField return Nothing and this line throw.
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("Efa").SetValue(Nothing, cs)
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("FModulares").SetValue(Nothing, server.ConnectionString("FModulares"))
            EFADataConnection.DBFactory.ConnectionString = cs
            ' The private Shared cache needs NonPublic and Static flags; setting it to Nothing
            ' forces the next EFA step to read D_Versao from this server instead of reusing
            ' versions seen by an earlier test.
            GetType(EFAHelper).GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Builds one summary of class 3 on a fixed day from hour 9 to hour 10; the sumarios
        ''' factory test repeats the same day, hours and class when it asks about a clashing
        ''' summary.
        ''' </summary>
        Private Shared Function Aula(texto As String) As Sumario
            Dim d = New Date(2024, 3, 1)
            Return New Sumario With {.IdTurma = 3, .Data = d, .Inicio = d.AddHours(9), .Fim = d.AddHours(10), .Sumario = texto}
        End Function

        Private Shared Function Versoes(sent As List(Of SqlServerStandIn.Entry), db As String) As List(Of String)
            Return sent.Where(Function(s) s.Database = db AndAlso s.Text.StartsWith("INSERT INTO D_Versao")).
                Select(Function(s) If(s.Params.ContainsKey("@Versao"), s.Params("@Versao"), s.Text.Split("'"c)(1))).ToList()
        End Function

        ' The EFA and Formacoes old services as BDsUpdater.Run joins them: each date of both in order, EFA first, until
        ' a date gives errors. The server returns no rows, so the first step that reads back the rows it inserted
        ' (2010-11-03) fails; the step logs it, records no version, and the run stops there.
        <Fact>
        Public Sub OldServicesRunDateByDateUntilTheFirstError()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                Dim eda As New DALEducacaoFormacaoAdultos.ActualizacaoService()
                Dim formacao As New DALFormacoes.ActualizacaoService()
                ' Pins the sizes of both date lists, which the loop below merges and walks until
                ' the first error.
                Assert.Equal({57, 5}, {eda.Datas.Count, formacao.Datas.Count})
                Dim erros As New List(Of String)
                ' Distinct keeps a date shared by both services from being run twice, and OrderBy
                ' interleaves the two lists so each database's steps go in calendar order.
                For Each dia In eda.Datas.Concat(formacao.Datas).Distinct().OrderBy(Function(d) d)
                    erros.AddRange(eda.Actualiza(7, dia))
                    ' Errors are checked after the EFA call only, so on the failing date the
                    ' Formacoes service is never called.
                    If erros.Count > 0 Then Exit For
                    formacao.Actualiza(7, dia)
                Next

                ' Assert.Single both requires exactly one collected message and returns it for the
                ' text check.
                Assert.Contains("EFA - Adiciona modulos Aprender com Autunomia", Assert.Single(erros))
                Dim sent = server.Statements()
                ' Versoes keeps the order statements were sent, so these arrays also fix the order
                ' in which the steps recorded their versions.
                Assert.Equal({"2010.003", "2010.004", "2010.005", "2010.006"}, Versoes(sent, "EFA"))
                Assert.Equal({"2010.003"}, Versoes(sent, "FModulares"))
                ' The first date creates the tables of both databases.
                Assert.Contains(sent, Function(s) s.Database = "EFA" AndAlso s.Text.StartsWith("CREATE TABLE [dbo].[S_Sumario]"))
                Assert.Contains(sent, Function(s) s.Database = "FModulares" AndAlso s.Text.StartsWith("CREATE TABLE [dbo].[FM_Inscricoes]"))
            End Using
        End Sub

        ' The IUpdateBD part of BDsUpdater.Run for the EFA steps: by CreatedOn, each recording its version in D_Versao.
        <Fact>
        Public Sub EfaStepsRunInDateOrderAndRecordTheirVersions()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                ' 2013.010 reads the teachers from GIAF_PRINCIPAL.
                SQL.SetConnectionString(BdItem.GIAF_PRINCIPAL, server.ConnectionString("GIAF_PRINCIPAL"))
                ' Instantiates every concrete EFAHelper subclass in the assembly of IUpdateBD with
                ' its parameterless constructor and sorts them by CreatedOn, the order in which
                ' their versions are then expected in D_Versao.
                Dim passos = GetType(IUpdateBD).Assembly.GetTypes().Where(Function(t) GetType(EFAHelper).IsAssignableFrom(t) AndAlso Not t.IsAbstract).
                    Select(Function(t) CType(Activator.CreateInstance(t), IUpdateBD)).OrderBy(Function(u) u.CreatedOn).ToList()
                For Each p In passos
                    p.Run(7)
                Next
                ' 2024.003 runs MigraEFA.Run; with no old classes it ends by logging into D_Log.

                Dim sent = server.Statements()
                ' Only the first statement is pinned: the read of the school's versions, with the
                ' school passed as @FK_Escola rather than inlined.
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = @FK_Escola", sent(0).Text)
                Dim gravadas = Versoes(sent, "EFA")
                ' Equal sequences mean each step recorded exactly one version, in step order, with
                ' none skipped.
                Assert.Equal(passos.Select(Function(p) CType(p, EFAHelper).Version()), gravadas)
                Assert.Equal({"2013.003", "2026.004"}, {gravadas.First(), gravadas.Last()})
                Assert.Contains(sent, Function(s) s.Text.StartsWith("ALTER TABLE M_Matricula ADD TrabEstudante BIT NULL"))
                Assert.Contains(sent, Function(s) s.Text.Contains("[D_Log]"))

                ' Another school reads its own versions and gets the first step.
                passos(0).Run(8)
                ' Indexing at the previous count picks the first statement sent after the earlier
                ' run, which must read versions for school 8, so school 7's cached versions are
                ' not reused for another school.
                Assert.Equal("8", server.Statements()(sent.Count).Params("@FK_Escola"))
                ' The first step finds nothing recorded for school 8, so it runs and records its
                ' version again.
                Assert.Equal("2013.003", Versoes(server.Statements(), "EFA").Last())
            End Using
        End Sub

        <Fact>
        Public Sub RecordedStepIsSkippedAndFailingStepRecordsNothing()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                Dim passo As IUpdateBD = New EFA_201304()
                passo.Run(7)
                passo.Run(7)
                Dim sent = server.Statements()
                ' A single CREATE shows the second Run found the version recorded by the first and
                ' skipped the step.
                Assert.Equal(1, sent.Where(Function(s) s.Text.StartsWith("CREATE TABLE [dbo].[_NomeBdEfAdultos]")).Count)
                Assert.Equal({"2013.004"}, Versoes(sent, "EFA"))
                ' The final statement of the two runs carries school 7 in @FK_Escola.
                Assert.Equal("7", sent.Last().Params("@FK_Escola"))

                ' 2018.001 first writes to InovarMais, which cannot be reached.
                SQL.SetConnectionString(BdItem.InovarMais, "Data Source=127.0.0.1,1;Initial Catalog=X;User ID=u;Password=p;Connect Timeout=2")
                ' Port 1 with a two-second timeout makes the connection fail quickly; ThrowsAny
                ' accepts any exception type, whatever the client library raises.
                Assert.ThrowsAny(Of Exception)(Sub() CType(New EFA_201801(), IUpdateBD).Run(7))
                ' The exception leaves Run before the version insert, so the step stays pending.
                Assert.DoesNotContain("2018.001", Versoes(server.Statements(), "EFA"))
            End Using
        End Sub

        <Fact>
        Public Sub MigraEfaReadsTheOldTablesAndLogsWhenThereIsNothingToMigrate()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                MigraEFA.Run()
                Dim sent = server.Statements()
                ' Both the reads of old tables and the final log go to the EFA database only.
                Assert.All(sent, Sub(s) Assert.Equal("EFA", s.Database))
                Assert.Contains("EFA_Turma", sent(0).Text)
                Assert.Contains(sent, Function(s) s.Text.Contains("[M_Turma]"))
                Dim log = sent.Last()
                Assert.Contains("[D_Log]", log.Text)
                ' Run returned normally, so the InvalidOperationException raised by finding
                ' nothing to migrate was written into a parameter of the D_Log row instead of
                ' escaping.
                Assert.Contains(log.Params.Values, Function(v) v.Contains("InvalidOperationException"))
            End Using
        End Sub

        <Fact>
        Public Sub DataConnectionSavesAllInOneTransaction()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                Dim itens = {Aula("Aula 1"), Aula("Aula 2")}
                Assert.True(EFADataConnection.SaveAllWithTransaction(itens, "prof"))
                ' Login entries are dropped so the first and last remaining entries are the
                ' transaction bounds.
                Dim e = server.Entries().Where(Function(x) x.Kind <> "LOGIN").ToList()
                Assert.Equal("BEGIN TRAN", e.First().Kind)
                Assert.Equal("COMMIT", e.Last().Kind)
                ' Entries between the bounds that contain INSERT: two summaries give two inserts,
                ' in the order of the array.
                Dim inserts = e.Where(Function(x) x.Kind <> "BEGIN TRAN" AndAlso x.Kind <> "COMMIT" AndAlso x.Text.Contains("INSERT")).ToList()
                Assert.Equal(2, inserts.Count)
                Assert.Contains("EFA_Sumario", inserts(0).Text)
                Assert.Contains("Aula 2", inserts(1).Params.Values)
            End Using
        End Sub

        <Fact>
        Public Sub SumariosFactoryStampsANewSummaryAndChecksClashesWithParameters()
            Using server As New SqlServerStandIn()
                UseEfa(server)
                ' Save returns the saved object as a general type, hence the cast; CreatedBy comes
                ' from the second argument.
                Dim s = CType(EFASumariosFactory.Save(Aula("Aula"), "prof"), Sumario)
                Assert.Equal("prof", s.CreatedBy)
                Dim d = New Date(2024, 3, 1)
                ' An empty string means no clashing summary was found on the empty server; the
                ' trailing 3, 5 and 2 arrive as @pTurma, @pModulo and @pDisciplina, as checked
                ' below.
                Assert.Equal("", EFASumariosFactory.ExisteSumarioIgual(d, d.AddHours(9), d.AddHours(10), 3, 5, 2))
                Dim sent = server.Statements()
                Assert.Contains("EFA_Sumario", sent(0).Text)
                Dim clash = sent.Last()
                ' The clash check passes class, module and subject as parameters rather than
                ' inlining them in its SQL.
                Assert.Equal({"5", "3", "2"}, {clash.Params("@pModulo"), clash.Params("@pTurma"), clash.Params("@pDisciplina")})
            End Using
        End Sub

    End Class

End Namespace
