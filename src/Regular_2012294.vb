' Repairs curriculum-discipline parameters whose number of year rows does not match their
' education level: two for level 3, three for level 4, four for level 2. All year rows of those
' parameters are deleted and then recreated, one per year name the common database lists for the
' level. The delete must run before the inserts. The year-name lookup uses the levels taken from
' the same query result.
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012294
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.294"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 23, 16, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CorrigeParametros()
    End Sub

    Private Sub CorrigeParametros()
        ' The inner join means a parameter with no year rows is never selected. A level-4
        ' parameter with two rows is selected because 2 is not 3. Levels other than 2, 3 and 4 are
        ' never selected.
        Dim consulta = InovarMais.Core.SQL.Q(LorroTix.Bd.Current,
            "select FK_NivelEnsino, PK_ParametroCurriculoDisciplina, COUNT(PK_ParametroCurriculoDisciplinaAnoEscolar) from C_MatrizCurricular join C_Curso on FK_Curso = PK_Curso join C_ParametroCurriculoDisciplina on PK_MatrizCurricular = FK_MatrizCurricular join C_ParametroCurriculoDisciplinaAnoEscolar on PK_ParametroCurriculoDisciplina = FK_Parametro group by FK_NivelEnsino, PK_ParametroCurriculoDisciplina having (FK_NivelEnsino = 3 and count(PK_ParametroCurriculoDisciplinaAnoEscolar) <> 2) or (FK_NivelEnsino = 4 and count(PK_ParametroCurriculoDisciplinaAnoEscolar) <> 3) or (FK_NivelEnsino = 2 and count(PK_ParametroCurriculoDisciplinaAnoEscolar) <> 4)",
            InovarMais.Core.SQL.EmptyParam)

        Dim ppds = consulta.Distinct("PK_ParametroCurriculoDisciplina")
        ' With no mismatched parameters the method returns before deleting anything.
        If Not ppds.Any() Then Exit Sub

        ' Removes every year row of each listed parameter, including rows that were already
        ' correct, so the loop below recreates the full set.
        InovarMais.Core.SQL.X(LorroTix.Bd.Current, "delete from C_ParametroCurriculoDisciplinaAnoEscolar where FK_Parametro in (" & ppds.ToCsv & ")", InovarMais.Core.SQL.EmptyParam)

        Dim fkNiveis = consulta.Distinct("FK_NivelEnsino")
        Dim anosEscolares As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Comum,
            "select PK_NomeAnoEscolar, FK_NivelEnsino from D_NomeAnoEscolar where FK_NivelEnsino in (" & fkNiveis.ToCsv & ")", InovarMais.Core.SQL.EmptyParam)
        Dim query As New List(Of String)
        ' The grouping yields one row per parameter. Each gets one insert per year name of its
        ' level, so a level-3 parameter gets exactly as many rows as level 3 has names.
        For Each ca As DataRow In consulta.Rows
            Dim pkPPD As Integer = ca.Try("PK_ParametroCurriculoDisciplina", 0)
            Dim fkNivel As Integer = ca.Try("FK_NivelEnsino", 0)
            Dim anosEsc = anosEscolares.Select("FK_NivelEnsino = " & fkNivel)
            For Each ano In anosEsc
                query.Add("insert into C_ParametroCurriculoDisciplinaAnoEscolar (fk_parametro, fk_anoescolar, disponivel) values (" & pkPPD & ", " & ano.Try("PK_NomeAnoEscolar", 0) & ", 1)")
            Next
        Next
        If query.Any() Then
            InovarMais.Core.SQL.Q(LorroTix.Bd.Current, String.Join(";", query), InovarMais.Core.SQL.EmptyParam)
        End If
    End Sub

End Class
End Namespace
