Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix.Tests

    Public Class StartTests

        ' The update classes BDsUpdater runs for these databases, by date, as (database, version).
        Private Shared Function Passos(ParamArray bds As BdItem()) As List(Of String)
            ' Builds every non-interface IUpdateBD type with its parameterless constructor, keeps
            ' those for the given databases and sorts them by CreatedOn. Version is called by name
            ' through CallByName. Each item is the database name, a space and the version.
            Return GetType(IUpdateBD).Assembly.GetTypes().Where(Function(t) GetType(IUpdateBD).IsAssignableFrom(t) AndAlso Not t.IsInterface).
                Select(Function(t) CType(Activator.CreateInstance(t), IUpdateBD)).Where(Function(u) bds.Contains(u.Bd)).
                OrderBy(Function(u) u.CreatedOn).Select(Function(u) u.Bd.ToString() & " " & CStr(CallByName(u, "Version", CallType.Method))).ToList()
        End Function

        <Fact>
        Public Sub RunAppliesTheOldServiceThenEveryUpdateByDate()
            Using server As New SqlServerStandIn()
                ImagensTests.PointImagensAt(server)
                MISITests.UseMisi(server)
                ' Runs for school 7 over Imagens and MISI; the two helpers point each database at
                ' this server.
                Dim updater As New BDsUpdater(7, {BdItem.Imagens, BdItem.MISI})
                Dim ok = updater.Run()
                Assert.True(ok, updater.Erro)
                Assert.Equal("", updater.Erro)

                Dim sent = server.Statements()
                ' The old service's insert is found by its fixed text, with school 1 and version
                ' 2013.004 written into it.
                Dim oldService = sent.FindIndex(Function(e) e.Text.StartsWith("INSERT INTO Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2013.004'"))
                ' Version parameters are named @versao in some databases and @Versao in others.
                ' Dictionary keys are case-sensitive here, so both are tried.
                Dim versionOf As Func(Of SqlServerStandIn.Entry, String) = Function(e) If(e.Params.ContainsKey("@versao"), e.Params("@versao"), If(e.Params.ContainsKey("@Versao"), e.Params("@Versao"), Nothing))
                Dim recorded = sent.Where(Function(e) e.Text.StartsWith("INSERT INTO") AndAlso versionOf(e) IsNot Nothing).Select(Function(e) e.Database & " " & versionOf(e)).ToList()
                ' The old service's last version is recorded before the first update class records its own.
                Assert.InRange(oldService, 0, sent.FindIndex(Function(e) e.Text.StartsWith("INSERT INTO") AndAlso versionOf(e) IsNot Nothing))
                ' The recorded versions must match Passos exactly, in date order, so a skipped or
                ' reordered step fails the test.
                Assert.Equal(Passos(BdItem.Imagens, BdItem.MISI), recorded)
            End Using
        End Sub

        <Fact>
        Public Sub AFailingUpdateStopsTheRunAndErroNamesItsDatabaseAndDate()
            Using server As New SqlServerStandIn()
                MISITests.UseMisi(server)
                ImagensTests.PointImagensAt(server)
                ' Overrides the connection string PointImagensAt set for this factory with an
                ' unreachable port and a two-second timeout.
                ImagensDataConnection.DBFactory.ConnectionString = "Data Source=127.0.0.1,1;Initial Catalog=Imagens;User ID=u;Password=p;Connect Timeout=2"
                Dim updater As New BDsUpdater(7, {BdItem.Imagens})
                Assert.False(updater.Run())
                ' The steps before the failing one recorded their versions; the failing one and all later ones did not.
                Dim passos = GetType(IUpdateBD).Assembly.GetTypes().Where(Function(t) GetType(IUpdateBD).IsAssignableFrom(t) AndAlso Not t.IsInterface).
                    Select(Function(t) CType(Activator.CreateInstance(t), IUpdateBD)).Where(Function(u) u.Bd = BdItem.Imagens).OrderBy(Function(u) u.CreatedOn).ToList()
                ' Counts the steps that recorded a version before the failure.
                Dim recorded = server.Statements().Where(Function(e) e.Text.StartsWith("INSERT INTO Versao (FK_Escola, Versao, CreatedOn") AndAlso e.Params.ContainsKey("@versao")).Count()
                ' At least one step must succeed and one must fail, which also keeps
                ' passos(recorded) in range.
                Assert.InRange(recorded, 1, passos.Count - 1)
                ' passos(recorded) is the first step without a version, so its CreatedOn,
                ' formatted dd-MM-yyyy HH:mm:ss, must follow the database name in Erro.
                Assert.StartsWith("Imagens - " & passos(recorded).CreatedOn.ToString("dd-MM-yyyy HH:mm:ss") & " - ", updater.Erro)
            End Using
        End Sub

        <Fact>
        Public Sub PrepareAllowsDropsAndCloseBlocksThemAgain()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Pessoal, server.ConnectionString("Pessoal"))
                Dim updater As New BDsUpdater(7, {BdItem.Pessoal})
                updater.PrepareUpdates(BdItem.Pessoal)
                updater.CloseUpdates(BdItem.Pessoal)
                ' Carriage returns are removed so the comparisons hold whatever line endings the
                ' SQL was written with.
                Dim sent = server.Statements().Select(Function(e) e.Text.Replace(vbCr, "")).ToList()
                ' The trigger lookup returns no row, so PrepareUpdates creates the drop_table
                ' trigger and then disables it. CloseUpdates enables it again.
                Assert.Equal("SELECT OBJECT_ID FROM sys.triggers WHERE name = 'Trig_PDT'", sent(0))
                Assert.StartsWith("create trigger [Trig_PDT] on database " & vbLf & "for drop_table", sent(1))
                Assert.Equal({"disable trigger [Trig_PDT] on database ", "enable trigger [Trig_PDT] on database "}, sent.Skip(2))
            End Using
        End Sub
    End Class
End Namespace
