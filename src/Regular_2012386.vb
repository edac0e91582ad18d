' Copies each descriptive-assessment configuration of school year 2019 into a new 2020 row, then
' repoints the 2020 student assessment rows from the old configuration id to the new one. ChildRun
' first prepares the table: it widens the User column, adds AnoLetivo and backfills unset years to
' 2019. It stops early when the table is missing, empty or already holds 2020 rows, so a second
' run inserts nothing. Run hands off to the inherited MotherRun.
Imports LorroTix.AlunosOrmModel
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Regular_2012386
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.386"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 12, 2, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using dbAlunos = AlunosDataConnection.DBFactory.OpenDbConnection()
            ' There is nothing to migrate when the table doesn't exist, and every later statement
            ' assumes it does.
            If dbAlunos.TableExists("EvbelixAvaliacaoDescritivaConfig") = False Then Exit Sub
            dbAlunos.ExecuteSql("ALTER TABLE [EvbelixAvaliacaoDescritivaConfig] ALTER COLUMN [User] VARCHAR(255)")
            dbAlunos.AddColumnIfNotExists(Of EvbelixAvaliacaoDescritivaConfig)(Function(x) x.AnoLetivo, Nothing, "0", False)
            Dim count = dbAlunos.Count(Of EvbelixAvaliacaoDescritivaConfig)()
            If count = 0 Then Exit Sub
            Dim sql = "UPDATE EvbelixAvaliacaoDescritivaConfig SET AnoLetivo = 2019 Where AnoLetivo is Null or AnoLetivo=0;"
            dbAlunos.ExecuteSql(sql)
            ' Any 2020 row means the copy has already happened, and continuing would insert
            ' duplicates.
            If dbAlunos.Count(Of EvbelixAvaliacaoDescritivaConfig)(Function(x) x.AnoLetivo = 2020) > 0 Then Exit Sub

            Dim SQLString = "select distinct IdAvaliacao, id from M_EvbelixAvaliacaoDescritivaAluno join M_LinhaMatricula on IdLinhaMatricula = PK_LinhaMatricula join M_Matricula m on FK_Matricula = PK_Matricula join M_Turma on FK_Turma= PK_Turma where AnoLectivo=2020;"

            ' Maps each IdAvaliacao to the list of student-assessment ids that use it in 2020
            ' turmas.
            Dim dEvbelixAvaliacaoAluno = dbAlunos.Lookup(Of Integer, Integer)(SQLString)

            ' Só vamos criar uma vez, já que são iguais em todos os anos lectivos
            Dim lstEvbelixAvaliacaoDescritivaConfig2020 = dbAlunos.Select(Of EvbelixAvaliacaoDescritivaConfig)(Function(x) x.AnoLetivo = 2019)
            Dim listaSql = New List(Of String)
            Dim sqlTemplate = "Update M_EvbelixAvaliacaoDescritivaAluno set IdAvaliacao = {0} Where IdAvaliacao = {1} And Id In({2});"
            For Each oEvbelixAvaliacaoDescritivaConfig In lstEvbelixAvaliacaoDescritivaConfig2020
                Dim oldId = oEvbelixAvaliacaoDescritivaConfig.Id
                ' Id is cleared so the insert creates a new row. Its key is read back right after
                ' and becomes newid.
                oEvbelixAvaliacaoDescritivaConfig.Id = 0
                oEvbelixAvaliacaoDescritivaConfig.AnoLetivo = 2020
                oEvbelixAvaliacaoDescritivaConfig.User = "Galmelio+AZ"
                dbAlunos.Insert(oEvbelixAvaliacaoDescritivaConfig)
                Dim newid = CInt(dbAlunos.GetLastInsertId())
                ' Configurations that no 2020 student row refers to still get their copy but need
                ' no update.
                If dEvbelixAvaliacaoAluno.ContainsKey(oldId) = False Then
                    Continue For
                End If
                Dim ids = dEvbelixAvaliacaoAluno(oldId)
                ' For example, oldId 7, newid 42 and ids {10, 11} give "Update ... set IdAvaliacao
                ' = 42 Where IdAvaliacao = 7 And Id In(10,11);".
                Dim query = String.Format(sqlTemplate, newid, oldId, String.Join(",", ids))
                listaSql.Add(query)
            Next
            ' The updates are grouped by GetSplittedList with 50, and each group is joined and
            ' sent in one ExecuteSql call.
            For Each s In UtilService.GetSplittedList(listaSql, 50)
                Dim sqljoin = String.Join(";", s)
                dbAlunos.ExecuteSql(sqljoin)
            Next
        End Using
    End Sub

End Class
End Namespace
