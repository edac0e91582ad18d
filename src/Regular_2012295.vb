' Removes duplicate rows from three parameter-year tables, keeping only the row with the smallest
' key for each pair of parameter and year. For every group, each select builds the matching delete
' statement as text in a column named Query. The statements from all three tables are gathered
' into one list and executed in batches of 100.
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012295
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.295"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 25, 16, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CorrigeParametros()
    End Sub

    Private Sub CorrigeParametros()
        ' For a group with keys 7, 9 and 12, the generated text deletes the rows whose key is not
        ' 7. A group with a single row still yields a statement, and that statement deletes
        ' nothing.
        Dim consulta1 = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select FK_Parametro, FK_AnoEscolar, min(PK_ParametroAvaliacaoAnoEscolar),  'delete from C_ParametroAvaliacaoAnoEscolar where FK_AnoEscolar = ' + cast(FK_AnoEscolar as varchar(50)) + ' and  fk_parametro = ' + cast(FK_Parametro as varchar(50)) + ' and PK_ParametroAvaliacaoAnoEscolar <> ' + cast(min(PK_ParametroAvaliacaoAnoEscolar) as varchar(50)) Query from C_ParametroAvaliacaoAnoEscolar group by FK_Parametro, FK_AnoEscolar", InovarMais.Core.SQL.EmptyParam)
        Dim consulta2 = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select FK_Parametro, FK_AnoEscolar, min(PK_ParametroCurriculoDisciplinaAnoEscolar), 'delete from C_ParametroCurriculoDisciplinaAnoEscolar where FK_AnoEscolar = ' + cast(FK_AnoEscolar as varchar(50)) + ' and  fk_parametro = ' + cast(FK_Parametro as varchar(50)) + ' and PK_ParametroCurriculoDisciplinaAnoEscolar <> ' + cast(min(PK_ParametroCurriculoDisciplinaAnoEscolar) as varchar(50)) Query from C_ParametroCurriculoDisciplinaAnoEscolar group by FK_Parametro, FK_AnoEscolar", InovarMais.Core.SQL.EmptyParam)
        Dim consulta3 = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select FK_Parametro, FK_AnoEscolar, min(PK_ParametroSecundarioAnoEscolar), 'delete from C_ParametroSecundarioAnoEscolar where FK_AnoEscolar = ' + cast(FK_AnoEscolar as varchar(50)) + ' and  fk_parametro = ' + cast(FK_Parametro as varchar(50)) + ' and PK_ParametroSecundarioAnoEscolar <> ' + cast(min(PK_ParametroSecundarioAnoEscolar) as varchar(50)) Query from C_ParametroSecundarioAnoEscolar group by FK_Parametro, FK_AnoEscolar", InovarMais.Core.SQL.EmptyParam)

        ' AddRange appends, so the list holds the statements for the first table, then the second,
        ' then the third.
        Dim listaQueries = consulta1.Distinct(Of String)("Query")
        listaQueries.AddRange(consulta2.Distinct(Of String)("Query"))
        listaQueries.AddRange(consulta3.Distinct(Of String)("Query"))

        If listaQueries.Any() Then
            ' nrBlocos is the last index, and i steps by 100 from zero. With 250 statements, i
            ' takes 0, 100 and 200, giving batches of 100, 100 and 50.
            Dim nrBlocos As Integer = listaQueries.Count - 1
            For i = 0 To nrBlocos Step 100
                Dim queryBloco = listaQueries.Skip(i).Take(100)
                InovarMais.Core.SQL.X(LorroTix.Bd.Current, String.Join(";", queryBloco), InovarMais.Core.SQL.EmptyParam)
            Next
        End If
    End Sub
End Class
End Namespace
