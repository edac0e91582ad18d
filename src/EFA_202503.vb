' Brings the EFA database to version 2025.003, with Run passing control to the inherited
' MotherRun. ChildRun makes one update that copies each EFA_Matricula row's IdTurma onto its
' efa_MatriculaModulo rows that have none.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
' ==========================================+
' 2025.003
Class EFA_202503
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 1, 27, 11, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' isnull(..., 0) = 0 selects rows whose IdTurma is NULL or 0. For example, a row with
        ' IdTurma NULL and IdMatricula 5, whose EFA_Matricula row has IdTurma 12, becomes 12. The
        ' inner join leaves rows with no matching EFA_Matricula unchanged.
        SQL.X(BdItem.EFA, "update efa_MatriculaModulo set IdTurma = m.IdTurma
from efa_MatriculaModulo mm
join EFA_Matricula m on mm.IdMatricula = m.Id
where isnull(mm.IdTurma, 0) = 0", SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2025.003"
    End Function
End Class
End Namespace
