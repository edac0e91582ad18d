Imports System.Reflection
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix.Tests

    ''' <summary>
    ''' Each test points the databases one IUpdateBD step uses at a fresh SqlServerStandIn, runs the
    ''' step for a school number and checks the logged statements, their order and their parameters.
    ''' </summary>
    Public Class RegularTests

        ' Points the Regular database (and the others a step reads) at the server and empties
        ' RegularHelper's cache of recorded versions.
        Private Shared Sub UseRegular(server As SqlServerStandIn, ParamArray outras As BdItem())
            ' Regular and Ident are always added after any extra databases. A database passed
            ' twice just gets the same connection string again.
            For Each bd In outras.Concat({BdItem.Regular, BdItem.Ident})
                SQL.SetConnectionString(bd, server.ConnectionString(bd.ToString()))
            Next
            ' The private static field is found by name and reset to Nothing, so versions seen
            ' against an earlier test's server do not make this step skip its work. If the field
            ' is renamed or stops being static, GetField returns Nothing and this line throws.
            GetType(RegularHelper).GetField("Versoes", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        End Sub

        <Fact>
        Public Sub OfficialCurriculumStepRunsOnceAndRecordsItsVersion()
            Using server As New SqlServerStandIn()
                UseRegular(server)
                Dim up As IUpdateBD = New Regular_2012111()
                ' The first statement must be the version read. The step decides from its result
                ' whether to do anything.
                up.Run(7)
                Dim sent = server.Statements()
                Assert.All(sent, Sub(s) Assert.Equal("Regular", s.Database))
                Assert.Equal("SELECT Versao FROM D_Versao WHERE FK_Escola = @escola", sent(0).Text)
                ' Parameter values come back from the log as text, so the school number 7 compares
                ' as "7".
                Assert.Equal("7", sent(0).Params("@escola"))

                ' Subjects keep their fixed keys and are only added when the key is free.
                Dim disciplina = sent(1)
                ' The IF NOT EXISTS guard and IDENTITY_INSERT let the subject keep its fixed key
                ' 526. A rerun against a database that already has that key inserts nothing.
                Assert.StartsWith("IF NOT EXISTS (SELECT PK_Disciplina FROM C_Disciplina WHERE PK_Disciplina = @pk) BEGIN SET IDENTITY_INSERT C_Disciplina ON; INSERT INTO C_Disciplina", disciplina.Text)
                ' Each expected value is paired with the parameter name at the same position. A
                ' name the statement lacks makes the dictionary throw KeyNotFoundException.
                Assert.Equal({"526", "Expressão Musical", "E.M.", "EM", "INOVAR+AZ 2012.111"}, {"@pk", "@nome", "@reduzido", "@sigla", "@by"}.Select(Function(p) disciplina.Params(p)))

                ' The server knows no course 370, so the curriculum is created and its matrix rows
                ' look for it by internal code (and stop there, as no row comes back).
                Dim curso = sent.First(Function(s) s.Text.StartsWith("INSERT INTO C_Curso"))
                ' The lookup by internal code comes right before the insert. The server returns no
                ' rows, so the course is treated as absent and created.
                Assert.Equal("SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = @codigo", sent(sent.IndexOf(curso) - 1).Text)
                Assert.Equal({"Programa Oportunidade I", "Portaria nº60/2013", "6", "5", "370", "7", "1"}, {"@nome", "@decreto", "@nivel", "@tipo", "@codigo", "@escola", "@oficial"}.Select(Function(p) curso.Params(p)))
                Assert.Equal(4, sent.Where(Function(s) s.Text.StartsWith("INSERT INTO C_Curso")).Count())
                ' For course 373 the lookup also reads level and assessment type, which its matrix
                ' rows need.
                Assert.Contains(sent, Function(s) s.Text = "SELECT PK_Curso, FK_NivelEnsino, FK_TipoAvaliacao FROM C_Curso WHERE Codigo_Interno = @codigo" AndAlso s.Params("@codigo") = "373")

                ' The version insert is the last statement, so it is written only after every data
                ' statement has been sent.
                Assert.StartsWith("INSERT INTO D_Versao (FK_Escola, Versao", sent.Last().Text)
                Assert.Equal("2012.111", sent.Last().Params("@versao"))
                Assert.Equal("7", sent.Last().Params("@escola"))

                ' The version is now recorded: a second run sends nothing.
                up.Run(7)
                ' Nothing is sent on the second run, not even the version read, so the recorded
                ' version is answered from memory.
                Assert.Equal(sent.Count, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub FailingStepRecordsNoVersionAndRunsAgain()
            Using server As New SqlServerStandIn()
                ' Comum is pointed at the same server, which returns no rows for the option-group
                ' lookup, so the step throws.
                UseRegular(server, BdItem.Comum)
                ' The step reads its option groups from Comum and the server has none.
                Dim up As IUpdateBD = New Regular_2012195()
                Assert.ThrowsAny(Of Exception)(Sub() up.Run(7))
                ' "D_Versao (" matches only the insert's column list, not a SELECT ... FROM
                ' D_Versao WHERE, so this checks that no version was recorded.
                Assert.DoesNotContain(server.Statements(), Function(s) s.Text.Contains("D_Versao ("))
                Dim count = server.Statements().Count
                Assert.ThrowsAny(Of Exception)(Sub() up.Run(7))
                Assert.Equal("SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = 'Língua Estrangeira I'", server.Statements().Last().Text)
                ' Exactly one statement is added by the second run, and it is the failing lookup,
                ' so the step fails at the same point again.
                Assert.Equal(count + 1, server.Statements().Count)
            End Using
        End Sub

        <Fact>
        Public Sub FailingCleanupStepRecordsNoVersion()
            Using server As New SqlServerStandIn()
                UseRegular(server)
                ' The step's deletes go to BASICO, which cannot be reached.
                SQL.SetConnectionString(BdItem.BASICO, "Data Source=127.0.0.1,1;Initial Catalog=BASICO;User ID=u;Password=p;Connect Timeout=2")
                Dim up As IUpdateBD = New Regular_2012486()
                Assert.ThrowsAny(Of Exception)(Sub() up.Run(7))
                Assert.DoesNotContain(server.Statements(), Function(s) s.Text.Contains("D_Versao ("))
            End Using
        End Sub

        <Fact>
        Public Sub MisiSubjectsOfTheYearAreReadFromInovarAndUpdatedOnApps()
            Using server As New SqlServerStandIn()
                UseRegular(server, BdItem.Apps, BdItem.Inovar)
                Dim up As IUpdateBD = New Regular_2012505()
                up.Run(7)
                Dim sent = server.Statements()
                ' Classes live in Inovar; Apps holds only D_DisciplinaTurmaMISI, so no Apps statement joins them.
                Assert.Contains(sent, Function(s) s.Database = "Inovar" AndAlso s.Text.StartsWith("SELECT PK_Turma FROM M_Turma WHERE AnoLectivo = 2026"))
                Assert.DoesNotContain(sent, Function(s) s.Database = "Apps" AndAlso s.Text.Contains("M_Turma"))
                ' The step records version 2012.505 last, after its reads from Inovar and its
                ' writes to Apps.
                Assert.Equal("2012.505", sent.Last().Params("@versao"))
            End Using
        End Sub

        <Fact>
        Public Sub SecondaryCourseGetsItsMatrixAndYearlyDistribution()
            Using server As New SqlServerStandIn()
                UseRegular(server, BdItem.Inovar, BdItem.Escola)
                Dim up As IUpdateBD = New Regular_2012460()
                up.Run(3)
                ' Only Regular statements are kept, so the index arithmetic below counts within
                ' Regular alone.
                Dim sent = server.Statements().Where(Function(s) s.Database = "Regular").ToList()

                Dim curso = sent.Single(Function(s) s.Text.StartsWith("INSERT INTO C_Curso"))
                Assert.Equal({"9128", "5", "2", "1", "Despacho n.º 9128/2024, 12 de agosto"}, {"@codigo", "@nivel", "@tipo", "@escola", "@decreto"}.Select(Function(p) curso.Params(p)))
                ' The new course's key is read back by its internal code.
                Assert.Equal("9128", sent(sent.IndexOf(curso) + 1).Params("@codigo"))

                Dim matrizes = sent.Where(Function(s) s.Text.StartsWith("INSERT INTO C_MatrizCurricular")).ToList()
                ' The step sends 64 matrix rows. Each insert ends with SCOPE_IDENTITY, so the new
                ' row's key comes back in the same batch.
                Assert.Equal(64, matrizes.Count)
                Assert.EndsWith("SELECT CAST(SCOPE_IDENTITY() AS INT)", matrizes(0).Text)
                ' First row: subject 168, order 1, category Comum, load 12, group 0.
                Assert.Equal({"168", "1", "Comum", "12", "0"}, {"@disciplina", "@ordem", "@categoria", "@carga", "@grupo"}.Select(Function(p) matrizes(0).Params(p)))

                ' Hours 1, 1, 1 give rows for the 10th, 11th and 12th years; 1, 1, 0 only two.
                Dim distribuicoes = sent.Where(Function(s) s.Text.StartsWith("INSERT INTO C_MatrizExame")).ToList()
                Assert.Equal(64, distribuicoes.Count)
                ' One batch per matrix row writes both the exam link and the secondary type
                ' correspondence.
                Assert.Contains("INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario", distribuicoes(0).Text)
                Assert.Contains("VALUES (@matriz, 1, 16, 3, 2, @carga16, GETDATE(), @by)", distribuicoes(0).Text)
                Assert.Equal({"1", "36", "1"}, {"@exame", "@tipo", "@carga14"}.Select(Function(p) distribuicoes(0).Params(p)))
                Assert.Contains("VALUES (@matriz, 1, 15, 2, 2, @carga15", distribuicoes(1).Text)
                ' The second row has no ", 16, " value row because its last load is zero, so it
                ' yields only two rows.
                Assert.DoesNotContain(", 16, ", distribuicoes(1).Text)

                Assert.Equal("2012.460", sent.Last().Params("@versao"))
            End Using
        End Sub

        <Fact>
        Public Sub AssessmentTypesAreMadeAvailableForTheNewLevel()
            Using server As New SqlServerStandIn()
                UseRegular(server)
                Dim up As IUpdateBD = New Regular_2012489()
                ' Runs for school 2.
                up.Run(2)
                Dim links = server.Statements().Where(Function(s) s.Text.StartsWith("INSERT INTO D_AvaliacaoQualitativaNivelEnsino")).ToList()
                ' Each type's values are linked to level 48, leaving out those linked already.
                Assert.Equal({"48/5", "48/1"}, links.Select(Function(s) s.Params("@nivel") & "/" & s.Params("@tipo")))
                ' The NOT EXISTS guard lives in the SQL, so a rerun sends the same insert but adds
                ' no duplicate rows.
                Assert.Contains("AND NOT EXISTS (SELECT * FROM D_AvaliacaoQualitativaNivelEnsino a WHERE a.FK_NivelEnsino = @nivel", links(0).Text)
            End Using
        End Sub
    End Class
End Namespace
