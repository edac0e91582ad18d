Imports System.Reflection
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.MisiOrmModel

Namespace LorroTix.Tests

    ''' <summary>
    ''' Tests of the MISI database: its update steps, the parish and profession loaders, the
    ''' private-schools script and the OrmLite connection, each checked by the statements the server
    ''' received.
    ''' </summary>
    Public Class MISITests

        ' Points the SQL helpers, the SubSonic provider and the OrmLite factory of the MISI database at the
        ' server, and empties MisiHelper's cache of recorded versions.
        Friend Shared Sub UseMisi(server As SqlServerStandIn)
            Dim cs = server.ConnectionString("MISI")
            SQL.SetConnectionString(BdItem.MISI, cs)
            SubSonic.DataService.GetInstance("SubSonicProviderMISI").SetDefaultConnectionString(cs)
            MisiDataConnection.DBFactory.ConnectionString = cs
            ' Versoes is a private Shared field, hence NonPublic Or Static, and Nothing is the
            ' target of a Shared field.
            GetType(MisiHelper).GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        ' The MISI part of BDsUpdater.Run: the old service's dates, then every IUpdateBD step whose Bd is MISI, by CreatedOn.
        Private Shared Function PassosMisi() As List(Of IUpdateBD)
            ' Types that implement IUpdateBD are created through parameterless constructors and
            ' kept only when their Bd is MISI; OrderBy is a stable sort, so steps with equal
            ' CreatedOn keep their order from GetTypes.
            Return GetType(IUpdateBD).Assembly.GetTypes().Where(Function(t) GetType(IUpdateBD).IsAssignableFrom(t) AndAlso Not t.IsInterface).
                Select(Function(t) CType(Activator.CreateInstance(t), IUpdateBD)).Where(Function(u) u.Bd = BdItem.MISI).OrderBy(Function(u) u.CreatedOn).ToList()
        End Function

        <Fact>
        Public Sub MisiUpdatesRunInDateOrderAndRecordTheirVersions()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                ' The old service has no dates for MISI, so only the IUpdateBD steps run here.
                Assert.Empty(New DALMISI.ActualizacaoService().Datas)
                Dim passos = PassosMisi()
                For Each p In passos
                    p.Run(7)
                Next

                Dim sent = server.Statements()
                Assert.All(sent, Sub(s) Assert.Equal("MISI", s.Database))
                ' Here the school key is passed as the parameter @FK_Escola rather than written
                ' into the SQL.
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = @FK_Escola", sent(0).Text)
                Dim versoes = sent.Where(Function(s) s.Text.StartsWith("INSERT INTO D_Versao")).Select(Function(s) s.Params("@Versao")).ToList()
                ' CType to MisiHelper gives each step's Version(); the inserted versions must
                ' match the steps one to one and in the same order.
                Assert.Equal(passos.Select(Function(p) CType(p, MisiHelper).Version()), versoes)
                Assert.Equal({"2016.006", "2026.024"}, {versoes.First(), versoes.Last()})

                ' Both forms of CriaUFCD: the credit columns only where the step gives them (2026.013 adds them).
                Dim ufcd6923 = sent.Single(Function(s) s.Text.Contains("INSERT INTO Cursos_UFCD") AndAlso s.Params("@CodigoUFCD") = "6923")
                Assert.DoesNotContain("PontosDeCredito", ufcd6923.Text)
                Assert.Equal("811180", ufcd6923.Params("@CodigoReferencia"))
                ' First tolerates more than one insert of UC03538; the first one must carry Uc 1
                ' and 4.5 credit points.
                Dim uc = sent.First(Function(s) s.Text.Contains("INSERT INTO Cursos_UFCD") AndAlso s.Params("@CodigoUFCD") = "UC03538")
                Assert.Equal({"1", "4.5"}, {uc.Params("@Uc"), uc.Params("@PontosDeCredito")})
                ' 2026.017 loads the postal codes of its CSV.
                Assert.Contains(sent, Function(s) s.Text.Contains("OPENJSON(@dados)") AndAlso s.Params("@dados").Contains("""Localidade"":""Águeda"""))

                ' Recorded now: running a step again sends nothing.
                passos.Last().Run(7)
                ' Equal counts prove that running the last step again for school 7 sent no
                ' statement at all.
                Assert.Equal(sent.Count, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub FailingStepRecordsNoVersion()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                ' 2018.015 saves its schools through the SubSonic provider, which cannot connect.
                SubSonic.DataService.GetInstance("SubSonicProviderMISI").SetDefaultConnectionString("Data Source=127.0.0.1,1;Initial Catalog=MISI;User ID=u;Password=p;Connect Timeout=2")
                ' The step is built directly rather than found by reflection, and run through
                ' IUpdateBD.
                Dim passo As IUpdateBD = New Misi_2018015()
                Assert.ThrowsAny(Of Exception)(Sub() passo.Run(7))
                ' The step threw, so no version insert may reach the server.
                Assert.DoesNotContain(server.Statements(), Function(s) s.Text.StartsWith("INSERT INTO D_Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub MissingParishLoadsTheUnionsOfFreguesiasCsv()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                ' The first statement looks up the given code as @CodFreg and the second writes
                ' the parish.
                MisiHelper.CheckNovasFreguesiasMISI("010121")
                Dim sent = server.Statements()
                Assert.Equal("010121", sent(0).Params("@CodFreg"))
                Dim grava = sent(1)
                ' The write starts with IF EXISTS on the code followed by UPDATE, so an existing
                ' row for the code is updated.
                Assert.StartsWith("IF EXISTS (SELECT 1 FROM Freguesias_MISI WHERE CodFreg = @CodFreg) UPDATE", grava.Text)
                ' The name is kept twice, with accents and in an ASCII form, so União das
                ' freguesias de Águeda e Borralha becomes Uniao das freguesias de Agueda e
                ' Borralha, and Observacoes marks the row as Nova.
                Assert.Equal({"010121", "União das freguesias de Águeda e Borralha", "Uniao das freguesias de Agueda e Borralha", "Nova"},
                             {grava.Params("@CodFreg"), grava.Params("@Freguesia"), grava.Params("@FreguesiaAscii"), grava.Params("@Observacoes")})
            End Using
        End Sub

        <Fact>
        Public Sub ProfessionClassesAreComparedThroughATemporaryTable()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                Actualizacoes_Scripts_Profissoes.ActualizaClassesProfissoes()
                Dim sent = server.Statements()
                Assert.All(sent, Sub(s) Assert.Equal("MISI", s.Database))
                ' The first statement names the temporary table in @table, ahead of its creation.
                Assert.Equal("Tmp_ClassesProfissoes", sent(0).Params("@table"))
                Assert.StartsWith("CREATE TABLE [dbo].Tmp_ClassesProfissoes", sent(1).Text)
                ' Splitting on the insert text gives one more piece than there are inserts, hence
                ' the - 1: 44 rows go into the temporary table in one batch.
                Assert.Equal(44, sent(2).Text.Split({"INSERT INTO Tmp_ClassesProfissoes"}, StringSplitOptions.None).Length - 1)
                ' Trim drops surrounding whitespace so that only the query text is compared.
                Assert.Equal("SELECT PK_ClasseProfissaoMISI, CodClasseProf FROM ClasseProfissao_MISI", sent(3).Text.Trim())
                ' The temporary table is dropped by the last statement.
                Assert.Equal("DROP TABLE Tmp_ClassesProfissoes", sent.Last().Text.Trim())
            End Using
        End Sub

        <Fact>
        Public Sub ProfessionsAreRenamedAndAddedFromTablesOfTheSameDatabase()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                Actualizacoes_Scripts_Profissoes.ActualizaProfissoes()
                Dim sent = server.Statements()
                ' The temporary tables are filled and read in the MISI database.
                Assert.All(sent, Sub(s) Assert.Equal("MISI", s.Database))
                Dim texto = sent.Select(Function(s) s.Text).ToList()
                Assert.Contains(texto, Function(t) t.StartsWith("CREATE TABLE [dbo].Tmp_RelacaoProfissoes"))
                Assert.Contains(texto, Function(t) t.StartsWith("CREATE TABLE [dbo].Tmp_Profissoes"))
                Assert.Contains(texto, Function(t) t.Trim() = "SELECT CodProfAntigo, CodProfNovo, NomeProfNovo FROM Tmp_RelacaoProfissoes")
                Assert.Contains(texto, Function(t) t.Trim() = "SELECT CodProf, NomeProf FROM Tmp_Profissoes")
                ' Both temporary tables are dropped in one final batch, in the order they were
                ' created.
                Assert.Equal("DROP TABLE Tmp_RelacaoProfissoes; DROP TABLE Tmp_Profissoes", texto.Last().Trim())
            End Using
        End Sub

        <Fact>
        Public Sub PrivateSchoolsScriptKeepsItsKeys()
            ' This test needs no server, since the script is built only as text.
            Dim script = Actualizacoes_Scripts_EscolasPrivadas.ColocaEscolasPrivadasNaTabela()
            ' The script opens with IDENTITY_INSERT ON, so its inserts can give the keys
            ' explicitly, and closes with OFF.
            Assert.StartsWith("SET IDENTITY_INSERT [dbo].[EscolasPrivado_MISI] ON ; ", script)
            Assert.EndsWith("SET IDENTITY_INSERT [dbo].[EscolasPrivado_MISI] OFF ", script)
            ' Splitting on the insert text counts 94 inserts, one piece fewer than the split
            ' returns.
            Assert.Equal(94, script.Split({"INSERT INTO [dbo].[EscolasPrivado_MISI]"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("VALUES (94, N'1823500', N'Escola Básica Integrada e Secundária Jean Piaget', N'DREC')", script)
        End Sub

        <Fact>
        Public Sub MisiDataConnectionSavesAndReadsModels()
            Using server As New SqlServerStandIn()
                UseMisi(server)
                Dim curso = New CursosPlanosPropriosMISI With {.CodCurso = 5, .Curso = "Curso", .CodEscola = 9}
                ' Same proves that Save returns the very instance it was given, not a copy.
                Assert.Same(curso, MisiDataConnection.Save(curso, "user"))
                ' Select filters on CodEscola through a lambda, and the server returns no row.
                Assert.Empty(MisiDataConnection.Select(Of CursosPlanosPropriosMISI)(Function(c) c.CodEscola = 9))
                Dim sent = server.Statements()
                Assert.Contains("INSERT INTO", sent(0).Text)
                Assert.Contains("CursosPlanosPropriosMISI", sent(0).Text)
                ' The parameter values are held as text, so CodCurso 5 is found as "5".
                Assert.Contains("5", sent(0).Params.Values)
                ' The last statement is the select, filtering on CodEscola.
                Assert.Contains("CodEscola", sent.Last().Text)
                Assert.All(sent, Sub(s) Assert.Equal("MISI", s.Database))
            End Using
        End Sub
    End Class
End Namespace
