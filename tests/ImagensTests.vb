Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DataAcessFactorys
Imports LorroTix.ImagensOrmModel

Namespace LorroTix.Tests

    ''' <summary>
    ''' Tests of the Imagens database: the old date-based service, the IUpdateBD updates and the
    ''' factories, each test checking the statements sent to its own server.
    ''' </summary>
    Public Class ImagensTests

        ' The old service reads a module field filled once per process; the OrmLite factory keeps the
        ' connection string it got first. Each test points them, the SQL helpers and the provider at its server.
        Friend Shared Sub PointImagensAt(server As SqlServerStandIn)
            Dim cs = server.ConnectionString("Imagens")
            SQL.SetConnectionString(BdItem.Imagens, cs)
            ' GetField without binding flags reaches only public fields, so Imagens is set here as
            ' a public Shared field, with Nothing as the target.
            GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("Imagens").SetValue(Nothing, cs)
            ' The provider named SubSonicProviderImagens gets the same connection string, so the
            ' generated classes that use it reach this server too.
            SubSonic.DataService.GetInstance("SubSonicProviderImagens").SetDefaultConnectionString(cs)
            ImagensDataConnection.DBFactory.ConnectionString = cs
            ' ImagensHelper keeps the recorded versions in a Shared cache.
            GetType(ImagensHelper).GetField("Versoes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        ' The first half of BDsUpdater.Run for the Imagens database: the old service, date by date.
        <Fact>
        Public Sub OldServiceRunsEachDateStepAndRecordsItsVersion()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                Dim service As New DALIMAGENS.ActualizacaoService
                ' The same count gives the number of version inserts checked below.
                Assert.Equal(27, service.Datas.Count) ' BDsUpdater refuses more than 27
                ' The dates are sorted before running, so the steps apply oldest first without
                ' relying on the order of Datas.
                For Each dia In service.Datas.OrderBy(Function(x) x)
                    Assert.Empty(service.Actualiza(dia))
                Next
                Dim sent = server.Statements()
                ' sent(1) creates the Versao table and sent(2) holds version 2009.001, so the
                ' table exists before the first version is written.
                Assert.StartsWith("CREATE TABLE [dbo].[Versao]", sent(1).Text)
                Assert.Contains("'2009.001'", sent(2).Text)
                ' sent(5) checks version 2010.001 for school 1, with both values written into the
                ' SQL as literals.
                Assert.Equal("SELECT * FROM Versao WHERE Versao = '2010.001' AND FK_Escola = 1", sent(5).Text)
                ' Splitting on the apostrophe leaves the text of the first quoted literal at index
                ' 1, which is the version of each insert.
                Dim recorded = sent.Where(Function(e) e.Text.StartsWith("INSERT INTO Versao (FK_Escola, Versao")).Select(Function(e) e.Text.Split("'"c)(1)).ToList()
                Assert.Equal(27, recorded.Count)
                ' Indexes 0, 22, 23 and 26 pin the first version, the last one of 2010, the first
                ' one of 2013 and the last of the 27.
                Assert.Equal({"2010.001", "2010.023", "2013.001", "2013.004"}, {recorded(0), recorded(22), recorded(23), recorded(26)})
                Assert.Contains(sent, Function(e) e.Text = "CREATE TABLE [dbo].[ControloAcessos] (PK_ControloAcessos INT IDENTITY PRIMARY KEY, FK_Utilizador INT, TipoUtilizador VARCHAR(255), EnderecoIP VARCHAR(50), DataEntrada DATETIME, DataSaida DATETIME, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)")
                ' Every statement must go to the Imagens database.
                Assert.True(sent.All(Function(e) e.Database = "Imagens"))
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceStoresTheEmbeddedLogoForSchool1()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                Dim service As New DALIMAGENS.ActualizacaoService
                ' Datas(6) is the seventh date, whose step inserts the logo.
                Assert.Empty(service.Actualiza(service.Datas(6)))
                Dim insert = server.Statements().Single(Function(e) e.Text.StartsWith("INSERT INTO LogotiposRelatoriosEnsinoBasico"))
                Dim png = MyResources.GetBytes(MyResources.MyResourcesFiles.Images_FundoSocialEuropeu)
                ' 0x89 0x50 0x4E 0x47 are the first four bytes of the PNG signature, confirming
                ' that the resource is a PNG image.
                Assert.Equal({&H89, &H50, &H4E, &H47}, png.Take(4).Select(Function(b) CInt(b)))
                ' BitConverter.ToString writes hex pairs joined by hyphens; removing them and
                ' prefixing 0x gives the form @fse must hold, so bytes 89 50 become 0x8950.
                Assert.Equal("0x" & BitConverter.ToString(png).Replace("-", ""), insert.Params("@fse"))
            End Using
        End Sub

        <Fact>
        Public Sub OldServiceRunsNothingForADateWithoutAStep()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                ' This date matches none of the dates of the service, so neither the version check
                ' nor the version insert may be sent.
                Assert.Empty(New DALIMAGENS.ActualizacaoService().Actualiza(New Date(2013, 1, 25)))
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.StartsWith("SELECT * FROM Versao WHERE") OrElse e.Text.StartsWith("INSERT INTO Versao (FK_Escola"))
            End Using
        End Sub

        ' The second half of BDsUpdater.Run for the Imagens database: every IUpdateBD class of it, by CreatedOn.
        <Fact>
        Public Sub ImagensUpdatesRunByDateAndRecordTheirVersionsOnce()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                ' Every non-interface type of the IUpdateBD assembly that implements it is created
                ' through its parameterless constructor, kept only when its Bd is Imagens, and
                ' sorted by CreatedOn.
                Dim updates = GetType(IUpdateBD).Assembly.GetTypes().
                    Where(Function(t) GetType(IUpdateBD).IsAssignableFrom(t) AndAlso Not t.IsInterface).
                    Select(Function(t) DirectCast(Activator.CreateInstance(t), IUpdateBD)).
                    Where(Function(u) u.Bd = BdItem.Imagens).OrderBy(Function(u) u.CreatedOn).ToList()
                For Each u In updates
                    u.Run(7)
                Next
                Dim sent = server.Statements()
                ' Each update is cast to ImagensHelper to read its Version(); the cast throws for
                ' an update that is not an ImagensHelper.
                Dim versions = updates.Select(Function(u) DirectCast(u, ImagensHelper).Version()).ToList()
                ' The inserted versions must equal the run order exactly, one per update, so none
                ' may be skipped or recorded twice.
                Assert.Equal(versions, sent.Where(Function(e) e.Text.StartsWith("INSERT INTO Versao")).Select(Function(e) e.Params("@versao")))
                ' The first statement reads the versions of school 7, with the school key written
                ' as a literal.
                Assert.Equal("SELECT Versao FROM Versao WHERE FK_Escola = 7", sent(0).Text)
                Assert.Contains(sent, Function(e) e.Text.StartsWith("CREATE TABLE [dbo].[ControloAcessosPessoal]"))
                Assert.Contains(sent, Function(e) e.Text = "ALTER TABLE DocumentosAlunos ADD Publicar BIT")
                Assert.Contains(sent, Function(e) e.Text.StartsWith("CREATE TABLE [dbo].[LogAvaliacoesSecundario]"))
                Assert.True(sent.All(Function(e) e.Database = "Imagens"))

                ' A recorded version is not run again.
                updates(0).Run(7)
                ' Equal counts prove that running the first update again sent nothing at all.
                Assert.Equal(sent.Count, server.Statements().Count)

                ' Another school reads its own versions and gets the update.
                updates(0).Run(8)
                Assert.Equal("SELECT Versao FROM Versao WHERE FK_Escola = 8", server.Statements()(sent.Count).Text)
                ' The run for school 8 ends with the insert of the first update's version.
                Assert.Equal(versions(0), server.Statements().Last().Params("@versao"))
            End Using
        End Sub

        <Fact>
        Public Sub AFailingUpdateRecordsNoVersion()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                ' Only the OrmLite factory gets a connection string that cannot connect, so the
                ' SQL helpers would still capture any version insert.
                ImagensDataConnection.DBFactory.ConnectionString = "Data Source=127.0.0.1,1;Connect Timeout=2"
                ' Call is needed to invoke Run on a New expression as a statement.
                Assert.ThrowsAny(Of Exception)(Sub() Call New Imagens_2023001().Run(7))
                Assert.DoesNotContain(server.Statements(), Function(e) e.Text.StartsWith("INSERT INTO Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub FactoriesWriteAndReadThroughTheImagensConnection()
            Using server As New SqlServerStandIn()
                PointImagensAt(server)
                ' The log row carries the user, the text and the TipoLog.
                LogAvaliacoesSecundarioFactory.Save("prof", "nota alterada", "Pauta")
                ' GetAll filters by TipoLog, and the server returns no row.
                Assert.Empty(LogAvaliacoesSecundarioFactory.GetAll("Pauta"))
                DiplomaCertificadoQRCodeFactory.Delete(New DiplomaCertificadoQRCode With {.Id = 4, .FkHabilitacao = 2}, "admin")
                Dim sent = server.Statements()
                Assert.StartsWith("INSERT INTO [dbo].[LogAvaliacoesSecundario] ([CreatedBy], [CreatedOn], [ModifiedBy], [ModifiedOn], [LogValue], [TipoLog])", sent(0).Text)
                ' By position in the column list, @p0 is CreatedBy, @p4 LogValue and @p5 TipoLog;
                ' @p1 to @p3 are the other audit columns.
                Assert.Equal({"prof", "nota alterada", "Pauta"}, {sent(0).Params("@p0"), sent(0).Params("@p4"), sent(0).Params("@p5")})
                Assert.EndsWith("FROM [dbo].[LogAvaliacoesSecundario] WHERE [TipoLog] IN (@p0)", sent(1).Text)
                Assert.Equal("Pauta", sent(1).Params("@p0"))
                ' Delete only marks the row (Save: the stand-in finds no row 4, so it is inserted).
                Assert.StartsWith("INSERT INTO [dbo].[DiplomaCertificadoQRCode]", sent.Last().Text)
                ' @p1 carries FkHabilitacao 2, @p5 the value 1 written by Delete, and @p6 the user
                ' admin.
                Assert.Equal({"2", "1", "admin"}, {sent.Last().Params("@p1"), sent.Last().Params("@p5"), sent.Last().Params("@p6")})
                Assert.True(sent.All(Function(e) e.Database = "Imagens"))
            End Using
        End Sub
    End Class
End Namespace
