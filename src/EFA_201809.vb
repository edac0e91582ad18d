' An update step that runs the 'Escolar' summary backfill again. It fills class and discipline
' where either one is NULL or 0, as in EFA_201806.
Imports InovarMais

Namespace LorroTix
Friend Class EFA_201809
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 16, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Only summaries of type 'Escolar' are touched. The class comes from M_ModuloTurma and the
        ' discipline from the linked C_Modulo row.
        Core.SQL.X(Core.Shared.BdItem.InovarMais, "update S_Sumario set FK_Disciplina = m.Fk_Disciplina, FK_Turma = mt.Fk_Turma from S_Sumario s join M_ModuloTurma mt on s.Fk_Modulo = Pk_ModuloTurma join C_Modulo m on mt.Fk_Modulo = Pk_Modulo where s.TipoModulo = 'Escolar' and (isnull(s.FK_Turma, 0) = 0 or isnull(s.FK_Disciplina, 0) = 0)")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.009"
    End Function

End Class
End Namespace
