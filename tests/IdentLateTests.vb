Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Reflection
Imports LorroTix.Utils

Namespace LorroTix.Tests

    ' Tests of the Ident files that join the build late (the old service needs DALENSINOBASICO, DL54_Atualizacao the
    ' questionnaire model, NewModelPersistence the SubSonic helpers).
    Public Class IdentLateTests

        ''' <summary>
        ''' Runs the step at position 105 of Datas for school 7 and checks both its data change and
        ''' its version bookkeeping: the count query for version 2013.011 must come before the
        ''' insert of that version, with exactly one statement between them, and the insert must be
        ''' the very last statement.
        ''' </summary>
        <Fact>
        Public Sub OldServiceAppliesTheStepOfADateAndRecordsItsVersion()
            Using server As New SqlServerStandIn()
                Dim cs = server.ConnectionString("Ident")
                SQL.SetConnectionString(BdItem.Ident, cs)
                ' The service reads the Ident connection string the helpers built once per process.
                GetType(SubSonicHelper.ConnString.SubsonicProviderHelpers).GetField("Ident").SetValue(Nothing, cs)
                Dim service As New TORMERIO.ActualizacaoService()
                ' Actualiza returns the errors of the run, so an empty result means the step ran
                ' without failure; Datas is indexed by position, so 105 picks a date and not a
                ' version.
                Assert.Empty(service.Actualiza(7, service.Datas(105)))
                Dim sent = server.Statements()
                Assert.Contains(sent, Function(s) s.Text = "UPDATE D_SAE SET Descricao = 'Diretor(a)' WHERE PK_SAE = 3")
                ' sent(sent.Count - 3) is the third statement from the end, and the school key 7
                ' and the version are written into the SQL as literals, not as parameters.
                Assert.Equal("SELECT COUNT(Versao) FROM D_Versao WHERE FK_Escola = 7 AND Versao = '2013.011'", sent(sent.Count - 3).Text)
                Assert.Contains("INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7, '2013.011'", sent.Last().Text)

                ' A date that is no step's runs nothing after the version checks.
                Dim before = server.Statements().Count
                Assert.Empty(service.Actualiza(7, New Date(2013, 7, 19)))
                ' The list keeps every statement of the first call too, so Skip(before) limits the
                ' check to what this second call sent.
                Assert.DoesNotContain(server.Statements().Skip(before), Function(s) s.Text.Contains("D_SAE") OrElse s.Text.Contains("INSERT INTO D_Versao"))

                ' The first step adds the missing school years under the keys that later steps use.
                before = server.Statements().Count
                Assert.Empty(service.Actualiza(7, service.Datas(0)))
                ' Single requires exactly one insert into D_NomeAnoEscolar that carries the value
                ' Sem Ano, so a missing or a duplicated insert fails the test.
                Dim ano = server.Statements().Skip(before).Single(Function(s) s.Text.Contains("INSERT INTO D_NomeAnoEscolar") AndAlso s.Params.ContainsValue("Sem Ano"))
                ' IDENTITY_INSERT ON lets the batch give PK_NomeAnoEscolar the fixed key 17
                ' instead of a generated one, and OFF closes it in the same batch; only Designacao
                ' goes in as a parameter, while the order 1 and level 7 are literals.
                Assert.Equal("SET IDENTITY_INSERT D_NomeAnoEscolar ON; INSERT INTO D_NomeAnoEscolar (PK_NomeAnoEscolar, Designacao, OrdemNoNivel, FK_NivelEnsino) VALUES (17, @Descricao, 1, 7); SET IDENTITY_INSERT D_NomeAnoEscolar OFF", ano.Text)
            End Using
        End Sub

        <Fact>
        Public Sub InclusiveEducationTablesAndDefaultsAreCreated()
            Using server As New SqlServerStandIn()
                IdentDataConnection.DBFactory.ConnectionString = server.ConnectionString("Ident")
                ' Call lets a method be invoked on a New expression as a statement, without
                ' keeping the instance.
                Call New DL54_Atualizacao().Run()
                Dim sent = server.Statements()
                ' Eleven tables must be created, counted by the exact prefix CREATE TABLE
                ' [dbo].[DL54_.
                Assert.Equal(11, sent.Where(Function(s) s.Text.StartsWith("CREATE TABLE [dbo].[DL54_")).Count())
                Assert.Contains(sent, Function(s) s.Text.StartsWith("ALTER TABLE DL54_QuestionarioRespostas ALTER COLUMN Respostas VARCHAR(MAX)"))
                ' 2018 and 2019 each get 6 categories, 49 accommodations and, having no measures yet, 15 measures.
                Dim inserts = Function(table As String) sent.Where(Function(s) s.Text.StartsWith("INSERT INTO [dbo].[" & table & "] ")).ToList()
                ' 12 is 6 categories for each of the two years.
                Assert.Equal(12, inserts("DL54_AcomodacaoCategoria").Count)
                ' 98 is 49 accommodations for each of the two years.
                Assert.Equal(98, inserts("DL54_Acomodacao").Count)
                ' The measure count is queried once per year, 2018 first and then 2019, with the
                ' year passed as @p0 and compared as text.
                Assert.Equal({"2018", "2019"}, sent.Where(Function(s) s.Text = "SELECT COUNT(*) FROM [dbo].[DL54_Medida] WHERE ([AnoLetivo] = @p0)").Select(Function(s) s.Params("@p0")))
                Assert.Equal(15, inserts("DL54_Medida").Where(Function(s) s.Params.ContainsValue("2019")).Count)
                ' 30 is 15 measures for each of the two years; the 2019 half is the 15 checked
                ' above by parameter value.
                Assert.Equal(30, inserts("DL54_Medida").Count)
            End Using
        End Sub
        <Fact>
        Public Sub ModelsAreKeptAsJson()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Ident, server.ConnectionString("Ident"))
                ' DataStoreCreated is a private Shared flag, reset to False so that the table
                ' creation asserted as the first statement happens in this test, whatever an
                ' earlier test left in it.
                GetType(NewModelPersistence).GetField("DataStoreCreated", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
                ' The dictionary with a = 1 is serialized as JSON text and stored under the key
                ' k1.
                NewModelPersistence.SerializeModel(New Dictionary(Of String, Integer) From {{"a", 1}}, "k1")
                Assert.Null(NewModelPersistence.DeSerializeModel(Of Dictionary(Of String, Integer))("k1"))
                NewModelPersistence.Delete("k1")

                Dim sent = server.Statements()
                ' The table must be created before the insert, with a varchar(100) primary key
                ' holding the model key.
                Assert.Contains("create table dbo._NewModelPersistence (Pk_NewModelPersistence varchar(100) primary key", sent(0).Text)
                Dim insert = sent.Single(Function(s) s.Text = "insert into _NewModelPersistence values(@pKey, @pModel, getdate(), getdate())")
                Assert.Equal("k1", insert.Params("@pKey"))
                ' Doubled quotes are the VB escape, so the expected text is {"a":1}.
                Assert.Equal("{""a"":1}", insert.Params("@pModel"))
                ' The server holds no row, so loading stops at the existence check.
                Assert.Equal("select 1 from _NewModelPersistence where Pk_NewModelPersistence = @pKey", sent(sent.Count - 2).Text)
                ' The delete is the last statement and carries the same @pKey, so nothing is sent
                ' between the existence check and the delete.
                Assert.Equal("DELETE FROM _NewModelPersistence WHERE Pk_NewModelPersistence = @pKey", sent.Last().Text)
                Assert.Equal("k1", sent.Last().Params("@pKey"))
            End Using
        End Sub
    End Class
End Namespace
