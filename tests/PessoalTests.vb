Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix.Tests

    ''' <summary>
    ''' Tests of the Pessoal database: BDsUpdater, the old date-based service, ActualizacoesFuncoes,
    ''' the OrmLite connection and the generated SubSonic classes, each checked by the statements
    ''' the server received.
    ''' </summary>
    Public Class PessoalTests

        ' The old service and ActualizacoesFuncoes read module fields filled once per process, and the
        ' generated classes use four provider names; each test points them all at its server.
        Private Shared Sub PointPessoalAt(server As SqlServerStandIn, Optional vencimentosP As String = Nothing)
            Dim cs = server.ConnectionString("Pessoal")
            SQL.SetConnectionString(BdItem.Pessoal, cs)
            ' Each other database gets a connection string named after its BdItem, so its
            ' statements show under that database name.
            For Each other In {BdItem.DadosEscola, BdItem.DefaultPessoal, BdItem.Escola, BdItem.Especifica, BdItem.bd_pessoal}
                SQL.SetConnectionString(other, server.ConnectionString(other.ToString()))
            Next
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("Pessoal").SetValue(Nothing, cs)
            ' VencimentosP can be given its own connection string; the failing-step test passes
            ' one that cannot connect, and otherwise the server's VencimentosP is used.
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("VencimentosP").SetValue(Nothing, If(vencimentosP, server.ConnectionString("VencimentosP")))
            ' All four providers get the Pessoal connection string, so the generated classes reach
            ' the Pessoal database whichever provider name they use.
            For Each provider In {"SubSonicProviderInovarPessoal", "SubSonicProviderGalmelioPessoal", "SubSonicProviderFenneZa", "SubSonicProviderVencimentosP"}
                SubSonic.DataService.GetInstance(provider).SetDefaultConnectionString(cs)
            Next
            PessoalDataConnection.DBFactory.ConnectionString = cs
        End Sub

        ' BDsUpdater.Run for Pessoal: the old service date by date, then every IUpdateBD class of Pessoal by
        ' CreatedOn, stopping at the first that throws. The stand-in answers the SELECT COUNT(*) of
        ' Pessoal_2013472 with no row, so the run stops there and that step records nothing.
        <Fact>
        Public Sub BDsUpdaterRunsTheOldPessoalStepsThenTheUpdatesUntilOneFails()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                ' The updater runs for school 7 and only for the Pessoal database.
                Dim updater As New BDsUpdater(7, {BdItem.Pessoal})
                ' Run returns False because a step failed, and the failure is kept in Erro.
                Assert.False(updater.Run(0, False))
                ' Erro begins with the database name, a timestamp and the type of the exception,
                ' here IndexOutOfRangeException.
                Assert.StartsWith("Pessoal - 07-10-2026 12:00:00 - System.IndexOutOfRangeException", updater.Erro)
                Dim sent = server.Statements()
                ' Each insert of the old service carries a single parameter starting with 2009.,
                ' which gives the old versions in the order they were written.
                Dim old = sent.Where(Function(e) e.Text.StartsWith("INSERT INTO [dbo].[Versao]")).Select(Function(e) e.Params.Values.Single(Function(v) v.StartsWith("2009."))).ToList()
                ' Range(16, 15) gives 16 to 30 and Range(128, 4) gives 128 to 131; with the 000
                ' format that is 2009.016 to 2009.030, then 2009.128 to 2009.131, 19 versions.
                Assert.Equal(Enumerable.Range(16, 15).Concat(Enumerable.Range(128, 4)).Select(Function(n) "2009." & n.ToString("000")), old)
                ' Single requires exactly one statement logged as ATUALIZACAO 2013.007.
                Dim update = sent.Single(Function(e) e.Params.ContainsKey("@Log") AndAlso e.Params("@Log") = "ATUALIZACAO 2013.007")
                Assert.Contains("WHERE (FK_Desconto IN (@d0, @d1))", update.Text)
                ' The two deduction keys are 3 and 33 and the value is 2.25, written with a point.
                Assert.Equal({"3", "33", "2.25"}, {update.Params("@d0"), update.Params("@d1"), update.Params("@Valor")})
                ' The cut-off equals the timestamp in Erro, so only non-abstract Pessoal steps
                ' with an earlier CreatedOn are expected to have recorded a version, in CreatedOn
                ' order.
                Dim expected = GetType(IUpdateBD).Assembly.GetTypes().Where(Function(t) GetType(PessoalHelper).IsAssignableFrom(t) AndAlso Not t.IsAbstract).
                    Select(Function(t) DirectCast(Activator.CreateInstance(t), PessoalHelper)).Where(Function(u) DirectCast(u, IUpdateBD).Bd = BdItem.Pessoal AndAlso DirectCast(u, IUpdateBD).CreatedOn < New Date(2026, 10, 7, 12, 0, 0)).
                    OrderBy(Function(u) DirectCast(u, IUpdateBD).CreatedOn).Select(Function(u) u.Version())
                ' The newer steps record into Versao (Ver, Data, Hora), an insert different from
                ' the old service's [dbo].[Versao].
                Dim recorded = sent.Where(Function(e) e.Text.StartsWith("INSERT INTO Versao (Ver, Data, Hora)")).Select(Function(e) e.Params("@Versao"))
                Assert.Equal(expected, recorded)
                ' At least one deduction update must send @ADSE as 0.
                Assert.Contains(sent, Function(e) e.Text.StartsWith("UPDATE RubricasDescontaDescontos SET IRS = @IRS") AndAlso e.Params("@ADSE") = "0")
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceSkipsStepsAtOrBelowVersaoBDUnlessForcedAndDatesWithoutAStep()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                Dim service As New ActualizacoesService(True)
                Dim before = server.Statements().Count
                ' With 2009130 as the fourth argument and False as the last, the step of this date
                ' is skipped; the next call uses a date with no step.
                Assert.Empty(service.Actualiza(7, New Date(2013, 7, 31), 2009130, False))
                Assert.Empty(service.Actualiza(7, New Date(2012, 3, 19), 0, False))
                ' Neither call sent any statement.
                Assert.Equal(before, server.Statements().Count)
                ' The same call with True as the last argument runs the step, which sets
                ' NumeroDias to 30 for month 7.
                Assert.Empty(service.Actualiza(7, New Date(2013, 7, 31), 2009130, True))
                Assert.Contains(server.Statements(), Function(e) e.Text.StartsWith("UPDATE FicheiroSSValores SET NumeroDias = 30") AndAlso e.Params("@Mes") = "7")
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceReturnsTheErrorOfAFailingStep()
            Using server As New SqlServerStandIn()
                ' Only VencimentosP gets a connection string that cannot connect; Pessoal still
                ' reaches the server.
                PointPessoalAt(server, "Data Source=127.0.0.1,1;Connect Timeout=2")
                ' The errors come back in the returned list rather than as an exception.
                Dim erros = New ActualizacoesService(False).Actualiza(7, New Date(2010, 5, 18), 0, False)
                Assert.Single(erros)
                ' The message names the database, the old version in parentheses and the step's
                ' title.
                Assert.Contains("PESSOAL (2009.017) - Criar Tabela 'ComunicacaoFaltasDocentesTempos'", erros(0))
                ' The table creation reached the server even though the step reported an error.
                Assert.Contains(server.Statements(), Function(e) e.Text.StartsWith("CREATE TABLE [dbo].[ComunicacaoFaltasDocentesTempos]"))
            End Using
        End Sub

        ' The payroll reference data that the steps write through ActualizacoesFuncoes.
        <Fact>
        Public Sub ActualizacoesFuncoesCreatesARubricWithItsDeductions()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                ' Of the positional arguments, the code D1110, the abbreviation, 43 as TipoAbono
                ' and the log text are checked on the rubric insert, while the IRS, CGA, SS and
                ' ADSE values 1, 0, 1 and 0 go to the deductions insert.
                ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1110", 1, "010207 A001", "Colaboração Técnica", "Col. T. Esp.", 0, 0, 43, 1, 0, 1, 0, 0, "Atualização 2013.331")
                Dim sent = server.Statements()
                Dim rubrica = sent.Single(Function(e) e.Text.StartsWith("INSERT INTO TabelaRubricas"))
                Assert.Equal({"D1110", "Col. T. Esp.", "43", "Atualização 2013.331"}, {rubrica.Params("@Codigo"), rubrica.Params("@Abreviatura"), rubrica.Params("@TipoAbono"), rubrica.Params("@Log")})
                Dim descontos = sent.Single(Function(e) e.Text.StartsWith("INSERT INTO RubricasDescontaDescontos"))
                Assert.Equal({"1", "0", "1", "0"}, {descontos.Params("@IRS"), descontos.Params("@CGA"), descontos.Params("@SS"), descontos.Params("@ADSE")})
                ' Every statement must go to the Pessoal database.
                Assert.True(sent.All(Function(e) e.Database = "Pessoal"))
            End Using
        End Sub

        <Fact>
        Public Sub ActualizacoesFuncoesRefusesAColumnOutsideItsList()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                ' AnoCivil is refused with ArgumentException; Single below proves that the refusal
                ' sent no statement.
                Assert.Throws(Of ArgumentException)(Sub() ActualizacoesFuncoes.RectificaValoresTabelaDadosGeraisVencimentos(2022, "AnoCivil", 1, "x"))
                ActualizacoesFuncoes.RectificaValoresTabelaDadosGeraisVencimentos(2022, "Indice100Docentes", 912.91, "x")
                Dim sent = server.Statements().Single()
                ' The column name is written into the SQL text, while the value, the log and the
                ' year go in as parameters.
                Assert.Equal("UPDATE TabelaDadosGeraisVencimentos SET Indice100Docentes = @Valor, ModifiedOn = GETDATE(), ModifiedBy = @Log WHERE (AnoCivil = @Ano)", sent.Text)
                ' 912.91 is sent as @Valor with a point as the decimal separator.
                Assert.Equal("912.91", sent.Params("@Valor"))
            End Using
        End Sub

        <Fact>
        Public Sub PessoalDataConnectionSavesAndSelectsModels()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                PessoalDataConnection.Save(New PessoalOrmModel.HoraExtraImportada With {.IdPessoal = 5, .Data = New Date(2024, 3, 4), .Categoria = "D"}, "teste")
                ' The select filters on IdPessoal, and the server returns no row.
                Assert.Empty(PessoalDataConnection.Select(Of PessoalOrmModel.HoraExtraImportada)(Function(h) h.IdPessoal = 5))
                Dim sent = server.Statements()
                Assert.StartsWith("INSERT INTO", sent(0).Text)
                Assert.Contains("HorasExtraImportadas", sent(0).Text)
                ' The parameter values are held as text, so IdPessoal 5 is found as "5".
                Assert.Contains("5", sent(0).Params.Values)
                Assert.StartsWith("SELECT", sent(1).Text)
                Assert.Contains("HorasExtraImportadas", sent(1).Text)
            End Using
        End Sub

        ' Reads and writes of the generated SubSonic classes.
        <Fact>
        Public Sub GeneratedRecordsFetchAndSave()
            Using server As New SqlServerStandIn()
                PointPessoalAt(server)
                ' FetchByID returns Nothing because the server has no row with key 12.
                Assert.Null(TabelaRubrica.FetchByID(12))
                Dim rubrica As New TabelaRubrica With {.CodigoInterno = "D1110", .Designacao = "Colaboração"}
                rubrica.Save("teste")
                Dim sent = server.Statements()
                Assert.Contains("FROM [dbo].[TabelaRubricas]", sent(0).Text)
                ' The fetch passes the key as its only parameter.
                Assert.Equal("12", sent(0).Params.Values.Single())
                Assert.StartsWith("INSERT INTO [dbo].[TabelaRubricas]", sent(1).Text)
                Assert.Contains("D1110", sent(1).Params.Values)
                ' The user name given to Save is sent among the insert's parameters.
                Assert.Contains("teste", sent(1).Params.Values)
            End Using
        End Sub

    End Class
End Namespace
