Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DALSASE
Imports ServiceStack.OrmLite

Namespace LorroTix.Tests

    ''' <summary>
    ''' The update services and helpers read Shared connection strings and version caches, so each
    ''' test points them at its own server and clears the caches it depends on.
    ''' </summary>
    Public Class GallerexTests

        ' The Gallerex connection string that the update service reads is a module field filled once per
        ' process; each test points it, the SQL helpers and the SubSonic provider at its own server.
        Private Shared Sub PointGallerexAt(server As SqlServerStandIn)
            Dim cs = server.ConnectionString("Gallerex")
            SQL.SetConnectionString(BdItem.Gallerex, cs)
            SubSonic.DataService.GetInstance("SubSonicProviderGallerex").SetDefaultConnectionString(cs)
            ' A public Shared field set by reflection; a missing name makes GetField return
            ' Nothing and this line throw.
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("Gallerex").SetValue(Nothing, cs)
        End Sub

        ' The helpers keep the recorded versions in a Shared cache, loaded once per process.
        Private Shared Sub ForgetVersions(helper As Type)
            ' The file does not import System.Reflection, hence the qualified BindingFlags;
            ' NonPublic and Static are needed to reach the private Shared cache.
            helper.GetField("Versoes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        <Fact>
        Public Sub OldServiceRunsTheStepOfTheDateAndRecordsItsVersion()
            Using server As New SqlServerStandIn()
                PointGallerexAt(server)
                Dim service As New ActualizacaoService
                Assert.Equal(102, service.Datas.Count) ' BDsUpdater refuses more than 102
                ' This date matches the step that records 2009.022.
                Assert.Empty(service.Actualiza(7, New Date(2010, 12, 2)))
                Dim sent = server.Statements()
                ' The version table is created before anything is read from it, as the second
                ' statement.
                Assert.StartsWith("CREATE TABLE [dbo].[D_Versao]", sent(1).Text)
                ' The read of this school's versions inlines the school in the WHERE clause,
                ' unlike the later generated insert.
                Assert.EndsWith("FROM D_Versao WHERE (FK_Escola = 7) ", sent(4).Text)
                Assert.Equal("2009.022", sent(5).Params("@Versao"))
                Assert.Equal("ALTER TABLE D_AnoLectivo ADD ValorMinimoRendimentoGALLEREX FLOAT NULL", sent(7).Text)
                Dim recorded = sent.Last()
                ' The version is recorded through a generated parameterised insert, with school
                ' and version in @p0 and @p1.
                Assert.StartsWith("INSERT INTO [dbo].[D_Versao] ([FK_Escola], [Versao]", recorded.Text)
                Assert.Equal({"7", "2009.022"}, {recorded.Params("@p0"), recorded.Params("@p1")})
                Assert.True(sent.All(Function(e) e.Database = "Gallerex"))
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceRunsNothingForADateWithoutAStep()
            Using server As New SqlServerStandIn()
                PointGallerexAt(server)
                ' The same day at 10:00 matches no step, so the date has to match including its
                ' time.
                Assert.Empty(New ActualizacaoService().Actualiza(7, New Date(2010, 12, 2, 10, 0, 0)))
                ' No version check, no ALTER and no version insert reach the server.
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.Contains("@Versao") OrElse e.Text.StartsWith("ALTER") OrElse e.Text.StartsWith("INSERT INTO [dbo].[D_Versao] ([FK_Escola]"))
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceReportsAFailingStepAndRecordsNothing()
            Using server As New SqlServerStandIn()
                PointGallerexAt(server)
                Dim service As New ActualizacaoService
                ' The step of 2012-08-01 renames user profiles in the users database, here unreachable.
                GetType(ActualizacaoService).GetField("CnnUtilizadores", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(service, "Data Source=127.0.0.1,1;Connect Timeout=2")
                Dim erros = service.Actualiza(7, New Date(2012, 8, 1))
                ' The single error names the version of the failing step.
                Assert.Contains("GALLEREX - 2009.052", Assert.Single(erros))
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.StartsWith("INSERT INTO [dbo].[D_Versao] ([FK_Escola]"))
            End Using
        End Sub

        ' The accidents step reads its dates through CDateMinha, also on a server whose culture puts the month first.
        <Fact>
        Public Sub AYearFirstDateWithATimeIsReadUnderAMonthFirstCulture()
            ' The thread's culture is saved and restored in Finally so the tests that follow on
            ' this thread keep their own culture.
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Try
                ' Under en-US, which reads numeric dates month first, a year-first string with a
                ' time still gives year, month and day in that order.
                Assert.Equal(New Date(2009, 8, 31, 10, 0, 0), ActualizacaoService.CDateMinha("2009-08-31 10:00:00"))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Sub

        <Fact>
        Public Sub GallerexUpdatesRunOnTheGallerexDatabaseOnce()
            Using server As New SqlServerStandIn()
                PointGallerexAt(server)
                ForgetVersions(GetType(GallerexHelper))
                Dim updates As IUpdateBD() = {New Gallerex_2009193, New Gallerex_2009169}
                ' Sorting by CreatedOn runs Gallerex_2009169 before Gallerex_2009193, though it is
                ' listed second.
                For Each u In updates.OrderBy(Function(x) x.CreatedOn)
                    Assert.Equal(BdItem.Gallerex, u.Bd)
                    u.Run(7)
                Next
                Dim sent = server.Statements()
                ' The first statement reads versions for school 7, inlined in the SQL.
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = 7", sent(0).Text)
                Assert.Equal("ALTER TABLE SE_SinistroAtropelamentoDetalhes ADD Testemunha1Telefone VARCHAR(100)", sent(2).Text)
                ' Versions are recorded in the order the steps ran, through a parameter named
                ' @versao.
                Assert.Equal({"2009.169", "2009.193"}, sent.Where(Function(e) e.Text.StartsWith("INSERT INTO D_Versao")).Select(Function(e) e.Params("@versao")))
                ' The second-to-last statement is the last step's UPDATE, sent just before its
                ' version insert.
                Assert.StartsWith("UPDATE E_DisponibilidadeSectorAnoEconomico SET disponivel=1", sent(sent.Count - 2).Text)
                Assert.True(sent.All(Function(e) e.Database = "Gallerex"))

                ' A recorded version is not run again.
                Call New Gallerex_2009169().Run(7)
                ' The version recorded above is taken from the cache, so this Run sends nothing.
                Assert.Equal(sent.Count, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub UtilizadorUpdatesRecordTheirVersionAfterTheirStep()
            Using server As New SqlServerStandIn()
                For Each bd In {BdItem.Utilizador, BdItem.Utilizador_Gallerex}
                    ' Each BdItem name doubles as the database name, so statements on the two user
                    ' databases can be told apart.
                    SQL.SetConnectionString(bd, server.ConnectionString(bd.ToString()))
                Next
                ForgetVersions(GetType(UtilizadorHelper))
                Call New Utilizador_2015004().Run(7)
                Dim sent = server.Statements()
                ' The version table is created, as the third statement, before either ALTER.
                Assert.StartsWith("CREATE TABLE [dbo].[Versao] (PK_Versao INT IDENTITY PRIMARY KEY, Versao VARCHAR(255)", sent(2).Text)
                Assert.Equal("ALTER TABLE Utilizador ADD SaltedHash VARCHAR(75)", sent(5).Text)
                Assert.Equal("ALTER TABLE Utilizador ADD DataAlteracaoPassword DATETIME", sent(7).Text)
                Assert.Equal("2015.004", sent.Last().Params("@Versao"))

                ' A step that fails leaves its version unrecorded.
                UtilizadoresDataConnection.DBFactory = New OrmLiteConnectionFactory("Data Source=127.0.0.1,1;Connect Timeout=2", SqlServerDialect.Provider)
                Assert.ThrowsAny(Of Exception)(Sub() Call New Utilizador_2020001().Run(7))
                ' An unchanged count shows the failed step sent nothing to the server, not even a
                ' version insert.
                Assert.Equal(sent.Count, server.Statements().Count)

                ' The factory is pointed back at the "Utilizadores" database, so the same step can
                ' now run and record its version.
                UtilizadoresDataConnection.DBFactory = New OrmLiteConnectionFactory(server.ConnectionString("Utilizadores"), SqlServerDialect.Provider)
                Call New Utilizador_2020001().Run(7)
                sent = server.Statements()
                Assert.Contains(sent, Function(e) e.Database = "Utilizadores" AndAlso e.Text.StartsWith("CREATE TABLE [dbo].[UtilizadorInovarDiretor]"))
                Assert.Equal("2020.001", sent.Last().Params("@Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub GeneratedTablesReadAndWrite()
            Using server As New SqlServerStandIn()
                PointGallerexAt(server)
                Dim versao As New Versao() With {.Fk_Escola = 7, .VersaoX = "2009.500"}
                ' Save passes school, version and the given user as @p0, @p1 and @p3.
                versao.Save("teste")
                ' Reading the related record of a new detail sends a select by key and gives
                ' Nothing on the empty server.
                Assert.Null(New SinistroNormalDetalhe().SinistroResponsabilidadeAcidente)
                ' Where plus Load sends a parameterised select with 2 as @p0 and returns an empty
                ' collection.
                Assert.Empty(New TipoPasseCollection().Where(TipoPasse.Columns.Tipo, 2).Load())
                ' Schema reads the copies of TipoCantina and TipoRefeicao that are built.
                Assert.Same(TipoCantina.Schema, DALSASE.Schema.TipoCantina)
                Assert.Equal("R_TipoRefeicao", DALSASE.Schema.TipoRefeicao.TableName)

                Dim sent = server.Statements()
                Assert.StartsWith("INSERT INTO [dbo].[D_Versao] ([FK_Escola], [Versao], [CreatedOn], [CreatedBy]", sent(0).Text)
                Assert.Equal({"7", "2009.500", "teste"}, {sent(0).Params("@p0"), sent(0).Params("@p1"), sent(0).Params("@p3")})
                Assert.Equal("SELECT * FROM [dbo].[SE_SinistroResponsabilidadeAcidente] WHERE [dbo].[SE_SinistroResponsabilidadeAcidente].[Pk_SinistroResponsabilidadeAcidente] = @p0", sent(1).Text)
                Assert.Equal("SELECT * FROM [dbo].[T_TipoPasse] WHERE [dbo].[T_TipoPasse].[Tipo] = @p0", sent(2).Text)
                Assert.Equal("2", sent(2).Params("@p0"))
            End Using
        End Sub
    End Class
End Namespace
