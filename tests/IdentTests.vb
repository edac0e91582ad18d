Imports System.Reflection
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DataAcessFactorys.InstrumentosAvaliacao
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentOrmModel.InstrumentosAvaliacao

Namespace LorroTix.Tests

    ''' <summary>
    ''' Tests of the Ident update steps run through IUpdateBD; each test points the Ident
    ''' connections at its own server and clears the version cache, then checks the statements the
    ''' server received.
    ''' </summary>
    Public Class IdentTests

        ' Points the Ident database at the server and empties IdentHelper's cache of recorded versions.
        Private Shared Sub UseIdent(server As SqlServerStandIn)
            ' The SQL helpers and the OrmLite factory are set together; the failing-step test
            ' later redirects only the factory.
            SQL.SetConnectionString(BdItem.Ident, server.ConnectionString("Ident"))
            IdentDataConnection.DBFactory.ConnectionString = server.ConnectionString("Ident")
            ' Versoes is a private Shared field; clearing it makes a run start, as the tests
            ' assert, with the SELECT of D_Versao rather than with versions read for an earlier
            ' test.
            GetType(IdentHelper).GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        <Fact>
        Public Sub UpdateStepRunsOnceAndRecordsItsVersionForTheSchool()
            Using server As New SqlServerStandIn()
                UseIdent(server)
                Dim up As IUpdateBD = New Ident_2023020()
                up.Run(7)
                Dim sent = server.Statements()
                ' A run starts by reading the school's recorded versions, with the school key 7
                ' written into the SQL as a literal.
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = 7", sent(0).Text)
                Assert.Contains(sent, Function(s) s.Text = "ALTER TABLE I_IdentAluno ADD ID_E360 VARCHAR(50)")
                Assert.StartsWith("INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7, @Versao", sent.Last().Text)
                ' The version goes in as the parameter @Versao, with the step's own value
                ' 2023.020.
                Assert.Equal("2023.020", sent.Last().Params("@Versao"))
                ' Every statement must target the Ident database and none another.
                Assert.All(sent, Sub(s) Assert.Equal("Ident", s.Database))

                ' The version is now recorded: a second run sends nothing.
                up.Run(7)
                ' Equal counts prove that the second Run(7) sent no statement at all, not even the
                ' version SELECT, so the versions read for school 7 are kept in memory.
                Assert.Equal(sent.Count, server.Statements().Count)

                ' Another school reads its own versions and gets the step.
                up.Run(8)
                ' server.Statements()(sent.Count) is the first statement sent after the earlier
                ' runs: the versions read for school 7 do not cover school 8, so they are read
                ' again.
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = 8", server.Statements()(sent.Count).Text)
                Assert.StartsWith("INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (8, @Versao", server.Statements().Last().Text)
            End Using
        End Sub

        <Fact>
        Public Sub Step2016012RunsItsSubStepsInOrderThenRecordsItsVersion()
            Using server As New SqlServerStandIn()
                UseIdent(server)
                ' This step also reads the EnsinoBasico database, so that connection is pointed at
                ' the server too, under its own database name.
                SQL.SetConnectionString(BdItem.EnsinoBasico, server.ConnectionString("EnsinoBasico"))
                Dim up As IUpdateBD = New Ident_2016012()
                up.Run(7)
                Dim sent = server.Statements()
                ' pos returns the index of the first statement starting with the given text, or -1
                ' when no statement does.
                Dim pos = Function(start As String) sent.FindIndex(Function(s) s.Text.StartsWith(start))
                ' Mensagens, AccoesDisciplinares (its last look at EnsinoBasico), Parentescos,
                ' CamposHorarioAtividadesNaoLetivas, ConfiguracaoFeriados, then the version.
                Dim order = {pos("CREATE TABLE [dbo].[D_Mensagens] (PK_Mensagem INT IDENTITY PRIMARY KEY, Remetente VARCHAR(255)"),
                    sent.FindIndex(Function(s) s.Database = "EnsinoBasico" AndAlso s.Params.ContainsKey("@table") AndAlso s.Params("@table") = "M_FicheiroRegistoDisciplinar"),
                    pos("CREATE TABLE [dbo].[U_Parentesco] (PK_Parentesco INT IDENTITY PRIMARY KEY, Descricao VARCHAR(255)"),
                    pos("ALTER TABLE H_Horario ADD AtividadeAberta BIT"),
                    pos("CREATE TABLE [dbo].[D_FeriadosAnoLetivo]"),
                    pos("INSERT INTO D_Versao")}
                ' An index of -1 would mean that a sub-step sent nothing, which would also spoil
                ' the order check.
                Assert.DoesNotContain(-1, order)
                ' Comparing with a sorted copy proves that the first statements of the sub-steps
                ' appear in the listed order.
                Assert.Equal(order.OrderBy(Function(i) i), order)
                ' The version insert must be the very last statement, after every sub-step.
                Assert.Equal(sent.Count - 1, order.Last())
                Assert.Equal("2016.012", sent.Last().Params("@Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub FailingStepRecordsNoVersion()
            Using server As New SqlServerStandIn()
                UseIdent(server)
                ' The step's OrmLite connection cannot open.
                IdentDataConnection.DBFactory.ConnectionString = "Data Source=127.0.0.1,1;Initial Catalog=Ident;User ID=u;Password=p;Connect Timeout=2"
                Dim up As IUpdateBD = New Ident_2024002()
                ' ThrowsAny accepts the given exception type or any type derived from it, so the
                ' exact connection error does not matter.
                Assert.ThrowsAny(Of Exception)(Sub() up.Run(7))
                Assert.DoesNotContain(server.Statements(), Function(s) s.Text.Contains("INSERT INTO D_Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub InclusiveEducationDefaultsForAYear()
            Dim medidas = DL54_Defaults.DefaultMedidasOficiais(2019)
            ' CodigoInterno must run from 1 to 15, in that order, one per measure.
            Assert.Equal(Enumerable.Range(1, 15), medidas.Select(Function(m) m.CodigoInterno))
            Assert.All(medidas, Sub(m) Assert.True(m.AnoLetivo = 2019 AndAlso m.Ativa AndAlso m.Oficial))

            Dim categorias = DL54_Defaults.DefaultCategoriasEAcomodacoesOficiais(2019)
            ' Ordered by Ordem, the six categories hold 4, 12, 12, 12, 3 and 6 accommodations, 49
            ' in all, the per-year count the table test expects.
            Assert.Equal({4, 12, 12, 12, 3, 6}, categorias.OrderBy(Function(c) c.Key.Ordem).Select(Function(c) c.Value.Count))
            ' Each accommodation's IdCategoria equals the Ordem of its category.
            Assert.All(categorias, Sub(c) Assert.All(c.Value, Sub(a) Assert.Equal(c.Key.Ordem, a.IdCategoria)))
        End Sub

        <Fact>
        Public Sub NewInstrumentGetsTheNextCodeOfItsYear()
            Using server As New SqlServerStandIn()
                UseIdent(server)
                ' The instrument has no code when saved; Save gives it 1, the first code of year
                ' 2024 on a server that holds no instruments.
                Dim saved = New InstrumentosFactory().Save({New Instrumento With {.AnoLectivo = 2024}}, "user")
                Assert.Equal(1, saved.Single().CodigoInstrumento)
                Dim sent = server.Statements()
                ' The first statement reads the instruments of the same AnoLectivo, with the year
                ' passed as @p0.
                Assert.EndsWith("FROM [dbo].[D_InstrumentosAvaliacao] WHERE ([AnoLectivo] = @p0)", sent(0).Text)
                Assert.Equal("2024", sent(0).Params("@p0"))
                Assert.StartsWith("INSERT INTO [dbo].[D_InstrumentosAvaliacao]", sent(1).Text)
                ' Exactly two statements are sent: the read of the year and the insert.
                Assert.Equal(2, sent.Count)
            End Using
        End Sub
    End Class
End Namespace
