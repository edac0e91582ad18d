' Schema update for V9_GIAE_Nucleo that adds an FK_OfertaTurno column to D_SumarioPlanificacao and
' fills its foreign keys from matching summaries in V2_GIAE_Dados. Run hands off to the inherited
' MotherRun, and ChildRun holds this version's own steps.
Imports InovarMais

Namespace LorroTix

Class Ident_2017018
    Inherits IdentHelper
    Implements IUpdateBD

    ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.V9_GIAE_Nucleo
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 12, 6, 17, 41, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2017.018"
    End Function

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The column must exist before the update below, because that update assigns
        ' FK_OfertaTurno.
        CriaCampo("FK_OfertaTurno", "D_SumarioPlanificacao", BDs.DataType.INT, Nothing)

        ' If the data database can't be reached, the column is still added but left unfilled.
        If Not Core.SQL.CanConnectTo(Core.Shared.BdItem.V2_GIAE_Dados) Then Return

        ' The data database name is resolved at run time and joined by its three-part name.
        ' FK_Modulo is taken from FK_MatrizModuloVocacional, and rows with no matching summary
        ' stay unchanged.
        Dim sql = "update D_SumarioPlanificacao " &
                        "set " &
                            "FK_Professor = s.FK_Professor, " &
                            "FK_Turma = s.FK_Turma, " &
                            "FK_Disciplina = s.FK_Disciplina, " &
                            "FK_Modulo = s.FK_MatrizModuloVocacional, " &
                            "FK_OfertaTurno = s.FK_OfertaTurno " &
                        "from D_SumarioPlanificacao p " &
                        "join " & Core.SQL.GetBdName(Core.Shared.BdItem.V2_GIAE_Dados) & ".dbo.P_ProfessorSumario s on FK_Sumario = PK_ProfessorSumario"

        Core.SQL.X(Core.Shared.BdItem.V9_GIAE_Nucleo, sql, Core.SQL.EmptyParam)

    End Sub

End Class

End Namespace
