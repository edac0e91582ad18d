Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix.Tests

    Public Class CoreTests

        <Fact>
        Public Sub BuildsAlterColumnAndIdentityInsertText()
            ' The expected text puts the table and column names in as given, with no brackets
            ' around them.
            Assert.Equal("ALTER TABLE A ALTER COLUMN B VARCHAR(50)", BDs.BuildAlterColumn("A", "B", BDs.DataType.VARCHAR_50))
            Assert.Equal("SET IDENTITY_INSERT T ON", BDs.BuildIdentityInsert("T", True))
            Assert.Equal("SET IDENTITY_INSERT T OFF", BDs.BuildIdentityInsert("T", False))
        End Sub

        <Fact>
        Public Sub SchemaHelpersCreateWhatIsMissing()
            ' The asserts below read the recorded statements as follows: 0 is given the table name
            ' as @table, 1 is the CREATE TABLE, 2 is given the index name as @pIndex, and 3 is the
            ' CREATE INDEX.
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Pessoal, server.ConnectionString("Pessoal"))
                Dim h As New DBHelper(BdItem.Pessoal)
                Assert.True(h.CriaTabela("M_Turma", New Dictionary(Of String, String) From {{"Nome", "VARCHAR(50)"}}))
                Assert.True(h.CriaIndex("M_Turma", "IX_Nome", {"Nome"}, {"FK_Escola"}))
                ' With no key columns, the index is expected to be refused with False.
                Assert.False(h.CriaIndex("M_Turma", "IX_Vazio", {}))
                Dim sent = server.Statements()
                Assert.Equal("M_Turma", sent(0).Params("@table"))
                ' Contains rather than Equal is used because only the start of the CREATE TABLE
                ' text, through CreatedOn, is fixed by this test.
                Assert.Contains("CREATE TABLE [dbo].[M_Turma] (PK_Turma INT IDENTITY PRIMARY KEY, Nome VARCHAR(50), CreatedOn", sent(1).Text)
                Assert.Equal("IX_Nome", sent(2).Params("@pIndex"))
                Assert.Equal("CREATE NONCLUSTERED INDEX IX_Nome ON [dbo].[M_Turma] (Nome) INCLUDE (FK_Escola)", sent(3).Text)
                ' The CREATE INDEX must reach the Pessoal database named in the connection string.
                Assert.Equal("Pessoal", sent(3).Database)
            End Using
        End Sub

        <Fact>
        Public Sub ShrinkDatabaseReadsSizesWhenThereIsNothingToShrink()
            Using server As New SqlServerStandIn()
                SQL.SetConnectionString(BdItem.Imagens, server.ConnectionString("Imagens"))
                ' (0, 0) is expected when there is nothing to shrink. The two statements checked
                ' below show that no shrink command is sent in that case.
                Assert.Equal(Tuple.Create(0, 0), DBHelper.ShrinkDatabase(BdItem.Imagens))
                Dim sent = server.Statements()
                Assert.Equal(2, sent.Count)
                Assert.Contains("FROM sys.database_files WHERE TYPE_DESC='ROWS'", sent(1).Text)
            End Using
        End Sub
    End Class
End Namespace
