Imports System.Reflection
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.AlunosOrmModel
Imports LorroTix.DataAcessFactorys

Namespace LorroTix.Tests

    ''' <summary>
    ''' The tests set Shared connection strings and version caches and read them back through
    ''' server.Statements(), so each test starts by pointing everything at its own server.
    ''' </summary>
    Public Class EnsinoBasicoTests

        ' Points the EnsinoBasico database (SQL helpers, its SubSonic provider, the connection strings of the
        ' old services) at the server and empties the helpers' caches of recorded versions.
        Private Shared Sub UseEnsinoBasico(server As SqlServerStandIn)
            Dim cs = server.ConnectionString("EnsinoBasico")
            SQL.SetConnectionString(BdItem.EnsinoBasico, cs)
            ' BdItem.Service shares the EnsinoBasico string, so statements through either helper
            ' land on the "EnsinoBasico" database, which the final Assert.All of the old-services
            ' test requires.
            SQL.SetConnectionString(BdItem.Service, cs)
            SubSonic.DataService.GetInstance("SubSonicProviderEnsinoBasico").SetDefaultConnectionString(cs)
            ' Both the "Basico" and "Misi" provider fields get the same string, so either provider
            ' reaches this server.
            For Each field In {"Basico", "Misi"}
                GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField(field).SetValue(Nothing, cs)
            Next
            ' The Caderneta and Profij helpers each hold their own private Shared cache; both are
            ' set to Nothing so their versions are read again from this server.
            For Each helper In {GetType(CadernetaHelper), GetType(ProfijHelper)}
                helper.GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
            Next
        End Sub

        <Fact>
        Public Sub OldServicesRunTheStepOfEachDateAndRecordItsVersion()
            Using server As New SqlServerStandIn()
                UseEnsinoBasico(server)
                ' The server holds no version, so every dated step is pending.
                Dim eb As New DALENSINOBASICO.ActualizacaoService(7)
                Dim caderneta As New DalCaderneta.ActualizacaoService()
                Dim profij As New DalProfij.ActualizacaoService()
                ' Pins the size of the EnsinoBasico date list that the indexed dates below are
                ' drawn from.
                Assert.Equal(269, eb.Datas.Count)
                ' Statements sent up to here are left out of sent, which then holds only the work
                ' of the three dates.
                Dim start = server.Statements().Count

                ' As BDsUpdater.Run does: each date goes to the three services, and only its owner has a step for it.
                For Each dia In {caderneta.Datas(1), eb.Datas(40), profij.Datas(0)}
                    Assert.Empty(caderneta.Actualiza(7, dia))
                    Assert.Empty(eb.Actualiza(7, dia))
                    Assert.Empty(profij.Actualiza(7, dia))
                Next

                Dim sent = server.Statements().Skip(start).ToList()
                Assert.Contains(sent, Function(s) s.Text.StartsWith("CREATE TABLE [dbo].[P_ProfessorPresenteSumario]"))
                Dim versoes = sent.Where(Function(s) s.Text.StartsWith("INSERT INTO D_Versao")).ToList()
                ' Exactly three version inserts for three dates shows that a service without a
                ' step for a date records nothing for it.
                Assert.Equal(3, versoes.Count)
                ' The prefix "INSERT INTO D_Versao" also matches D_VersaoCaderneta and
                ' D_VersaoProfij, so this list holds the inserts of all three tables in the order
                ' the dates were run.
                Assert.StartsWith("INSERT INTO D_VersaoCaderneta (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7, '2011.002'", versoes(0).Text)
                Assert.StartsWith("INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7, '2010.052'", versoes(1).Text)
                Assert.StartsWith("INSERT INTO D_VersaoProfij (FK_Escola, Versao", versoes(2).Text)
                ' Profij passes its version as a parameter, while the other two services inline it
                ' in the text.
                Assert.Equal("2011.01", versoes(2).Params("@Versao"))
                ' Each service looks for the version of this school only before recording it.
                For Each versao In versoes
                    ' The statement sent just before each version insert is the check for that
                    ' school and version, so a version already present would not be inserted
                    ' twice.
                    Assert.Contains("WHERE FK_Escola = 7 AND Versao = ", sent(sent.IndexOf(versao) - 1).Text)
                Next
                Assert.All(sent, Sub(s) Assert.Equal("EnsinoBasico", s.Database))
            End Using
        End Sub

        <Fact>
        Public Sub OldStepThatFailsReturnsItsErrorAndRecordsNoVersion()
            Using server As New SqlServerStandIn()
                UseEnsinoBasico(server)
                Dim eb As New DALENSINOBASICO.ActualizacaoService(7)
                ' This step reads option groups that the empty server does not have.
                Dim erros = eb.Actualiza(7, eb.Datas(177))
                Assert.Contains("ENSINO BÁSICO - 2010.189", erros.Single())
                Dim sent = server.Statements()
                ' The step's UPDATE was sent before the failure and names the version in
                ' ModifiedBy, so a step can be partly applied while its version stays unrecorded.
                Assert.Contains(sent, Function(s) s.Text.StartsWith("UPDATE C_MatrizCurricular SET FK_Disciplina = 31, ModifiedBy = 'INOVAR+AZ 2010.189'"))
                ' The space and parenthesis restrict the match to the D_Versao table itself, not
                ' D_VersaoCaderneta or D_VersaoProfij.
                Assert.DoesNotContain(sent, Function(s) s.Text.StartsWith("INSERT INTO D_Versao (FK_Escola"))

                ' The first step catches its own error (it reads rows the server does not have) and logs it.
                Assert.Contains("2010.011", eb.Actualiza(7, eb.Datas(0)).Single())
                Assert.DoesNotContain(server.Statements(), Function(s) s.Text.StartsWith("INSERT INTO D_Versao (FK_Escola"))
            End Using
        End Sub

        <Fact>
        Public Sub GroupStepGoesOnPastAMissingCourse()
            Using server As New SqlServerStandIn()
                UseEnsinoBasico(server)
                Dim eb As New DALENSINOBASICO.ActualizacaoService(7)
                ' Index 240 selects the group step; it returns no error although each course it
                ' looks for is absent.
                Assert.Empty(eb.Actualiza(7, eb.Datas(240)))
                ' The server has none of the four courses; each one is still looked for.
                Dim sent = server.Statements()
                For Each codigo In {327, 330, 333, 335}
                    ' The course code is inlined in the SQL text, so the whole statement is
                    ' compared exactly.
                    Assert.Contains(sent, Function(s) s.Text = "SELECT * FROM C_Curso WHERE Codigo_Interno = " & codigo)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Filter runs in memory on the collections, so this test needs no server.
        ''' </summary>
        <Fact>
        Public Sub FilterDropsRowsWithANullTextColumnAndFindsTheKeyByItsColumnName()
            Dim aberta As New DALENSINOBASICO.LinhasApoio() With {.Pk_LinhasApoio = 1, .Estado = "Aberta"}
            Dim semEstado As New DALENSINOBASICO.LinhasApoio() With {.Pk_LinhasApoio = 2}
            Dim porEstado As New DALENSINOBASICO.LinhasApoioCollection() From {aberta, semEstado}
            ' Where followed by Filter keeps only matching rows; the row whose Estado was never
            ' set is dropped instead of making the comparison fail.
            porEstado.Where(DALENSINOBASICO.LinhasApoio.Columns.Estado, "Aberta").Filter()
            Assert.Same(aberta, Assert.Single(porEstado))
            Dim porChave As New DALENSINOBASICO.LinhasApoioCollection() From {aberta, semEstado}
            ' The same filter works with an integer key value.
            porChave.Where(DALENSINOBASICO.LinhasApoio.Columns.Pk_LinhasApoio, 2).Filter()
            Assert.Same(semEstado, Assert.Single(porChave))
            ' The column Versao is the property VersaoX.
            Dim v2013 As New DALENSINOBASICO.Versao() With {.VersaoX = "2013.004"}
            Dim porVersao As New DALENSINOBASICO.VersaoCollection() From {New DALENSINOBASICO.Versao() With {.VersaoX = "2010.011"}, v2013}
            ' Columns.VersaoX gives the column name, and Filter still finds the value through the
            ' property VersaoX.
            porVersao.Where(DALENSINOBASICO.Versao.Columns.VersaoX, "2013.004").Filter()
            Assert.Same(v2013, Assert.Single(porVersao))
            ' A Pessoal key whose column PK_ is spelled Pk_ in its property.
            Dim outra As New DALPESSOAL.OutrasEscolasEscolhida() With {.Pk_OutrasEscolasEscolhidas = 2}
            Dim outras As New DALPESSOAL.OutrasEscolasEscolhidaCollection() From {New DALPESSOAL.OutrasEscolasEscolhida() With {.Pk_OutrasEscolasEscolhidas = 1}, outra}
            outras.Where(DALPESSOAL.OutrasEscolasEscolhida.Columns.Pk_OutrasEscolasEscolhidas, 2).Filter()
            Assert.Same(outra, Assert.Single(outras))
            ' The same key spelling in the database column name, and DALVENC's list of Pessoal discounts.
            Dim docente As New DALPESSOAL.DiretorCicloDocente() With {.Pk_DiretorCicloDocente = 2}
            Dim docentes As New DALPESSOAL.DiretorCicloDocenteCollection() From {New DALPESSOAL.DiretorCicloDocente(), docente}
            ' A plain string column name works too, even though it is spelled PK_ while the
            ' property is spelled Pk_.
            docentes.Where("PK_DiretorCicloDocente", 2).Filter()
            Assert.Same(docente, Assert.Single(docentes))
            Dim ade As New DALPESSOAL.Desconto() With {.DescontoX = "ADSE"}
            ' DALVENC's collection holds DALPESSOAL.Desconto items, and the filter reads DescontoX
            ' through that type's column name.
            Dim descontos As New DALVENC.DescontoCollection() From {New DALPESSOAL.Desconto() With {.DescontoX = "CGA"}, ade}
            descontos.Where(DALPESSOAL.Desconto.Columns.DescontoX, "ADSE").Filter()
            Assert.Same(ade, Assert.Single(descontos))
        End Sub

        <Fact>
        Public Sub UpdateClassesRunOnceAndRecordTheirVersions()
            Using server As New SqlServerStandIn()
                UseEnsinoBasico(server)
                Dim updates As IUpdateBD() = {New Caderneta_2013003(), New Profij_201324()}
                For Each up In updates
                    up.Run(7)
                Next
                Dim sent = server.Statements()
                ' The first statement reads Caderneta's versions with the school passed as
                ' @FK_Escola.
                Assert.Equal("SELECT Versao FROM D_VersaoCaderneta WHERE FK_Escola = @FK_Escola", sent(0).Text)
                ' Single fails if either class sends more than one CREATE, so only the Caderneta
                ' step creates a table here.
                Assert.StartsWith("CREATE TABLE [dbo].[CA_AvaliacaoMetas] (PK_AvaliacaoMetas INT IDENTITY PRIMARY KEY, Descricao varchar(250)", sent.Single(Function(s) s.Text.StartsWith("CREATE")).Text)
                Dim caderneta = sent.Single(Function(s) s.Text.StartsWith("INSERT INTO D_VersaoCaderneta"))
                Assert.Equal("7", caderneta.Params("@FK_Escola"))
                Assert.Equal("2013.003", caderneta.Params("@Versao"))
                ' The Profij step inserts two rows into C_Curso before recording its version.
                Assert.Equal(2, sent.Where(Function(s) s.Text.StartsWith("INSERT INTO C_Curso")).Count())
                ' Profij's insert names its parameter @versao in lower case, unlike the Caderneta
                ' insert.
                Assert.Equal("2013.24", sent.Last().Params("@versao"))
                Assert.StartsWith("INSERT INTO D_VersaoProfij (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7,", sent.Last().Text)

                ' Both versions are now recorded: running again sends nothing.
                For Each up In updates
                    up.Run(7)
                Next
                ' An unchanged statement count shows neither class read from the server again nor
                ' ran its step.
                Assert.Equal(sent.Count, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub UpdateClassThatFailsRecordsNoVersion()
            Using server As New SqlServerStandIn()
                UseEnsinoBasico(server)
                ' School 7's recorded versions: none.
                GetType(CadernetaHelper).GetField("_pkEscola", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, 7)
                GetType(CadernetaHelper).GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, New HashSet(Of String))
                ' The step cannot reach its database.
                SQL.SetConnectionString(BdItem.EnsinoBasico, "Data Source=127.0.0.1,1;Initial Catalog=EnsinoBasico;User ID=u;Password=p;Connect Timeout=2")
                Dim up As IUpdateBD = New Caderneta_2013001()
                ' ThrowsAny accepts whatever exception the failed connection raises.
                Assert.ThrowsAny(Of Exception)(Sub() up.Run(7))

                ' With the database back, the version is still pending: the step runs and records it.
                SQL.SetConnectionString(BdItem.EnsinoBasico, server.ConnectionString("EnsinoBasico"))
                up.Run(7)
                Dim sent = server.Statements()
                ' The step's ALTER is the second statement sent, and the version insert comes
                ' last.
                Assert.Equal("ALTER TABLE D_DominioMeta ADD Migrado bit", sent(1).Text)
                Assert.Equal("2013.001", sent.Last().Params("@Versao"))
            End Using
        End Sub

        <Fact>
        Public Sub AlunosDataConnectionReadsModels()
            Using server As New SqlServerStandIn()
                AlunosDataConnection.DBFactory.ConnectionString = server.ConnectionString("Alunos")
                ' The lambda becomes a parameterised WHERE: 5 and 2 are passed as @p0 and @p1, not
                ' inlined.
                Assert.Empty(AlunosDataConnection.Select(Of ObsTurmaMomento)(Function(x) x.IdTurma = 5 AndAlso x.IdMomento = 2))
                ' Any on an empty table returns False after a select on M_PrevistasSemestral.
                Assert.False(AlunosDataConnection.Any(Of PrevistasSemestral)())
                Dim sent = server.Statements()
                Assert.Equal("SELECT [Id], [User], [IdTurma], [IdMomento], [Observacao] FROM [dbo].[M_ObsTurmaMomento] WHERE (([IdTurma] = @p0) AND ([IdMomento] = @p1))", sent(0).Text)
                ' Parameter values come back in the order of the conditions in the lambda.
                Assert.Equal({"5", "2"}, sent(0).Params.Values)
                Assert.Contains("FROM [dbo].[M_PrevistasSemestral]", sent(1).Text)
            End Using
        End Sub

        <Fact>
        Public Sub FactoryKeepsTheClassCodesOfAYear()
            Using server As New SqlServerStandIn()
                AlunosDataConnection.DBFactory.ConnectionString = server.ConnectionString("Alunos")
                ' No code is stored yet, so the new one is saved and nothing is removed.
                Dim removidos = TurmasIgefeFactory.UpdateDGEstE(2024, New List(Of TurmasDGEstE) From {New TurmasDGEstE With {.AnoLetivo = 2024, .Codigo = "T1"}}, "api")
                Assert.Equal("", removidos)
                Dim sent = server.Statements()
                Assert.Contains("FROM [dbo].[T_TurmasDGEstE]", sent(0).Text)
                ' Existing codes are read for one school year, passed as a single parameter.
                Assert.Equal("2024", sent(0).Params.Values.Single())
                Dim insert = sent.Single(Function(s) s.Text.StartsWith("INSERT INTO [dbo].[T_TurmasDGEstE]"))
                Assert.Contains("T1", insert.Params.Values)
                ' The third argument is stored with an "Endpoint:" prefix.
                Assert.Contains("Endpoint:api", insert.Params.Values)
            End Using
        End Sub

    End Class
End Namespace
