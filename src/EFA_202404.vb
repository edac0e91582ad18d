' Defines an EFA update step whose ChildRun sends one SQL UPDATE, with EmptyParam, through X.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class EFA_202404
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Efa
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 11, 24, 18, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Copies IdTurma from the parent EFA_Matricula row to each efa_MatriculaModulo row where
        ' it is NULL or 0. For example, a NULL row under a matricula with IdTurma 7 becomes 7, and
        ' rows that already have a value are left alone.
        X(BdItem.Efa, "update efa_MatriculaModulo set IdTurma = m.IdTurma
from efa_MatriculaModulo mm
join EFA_Matricula m on mm.IdMatricula = m.Id
where isnull(mm.IdTurma, 0) = 0", EmptyParam)


    End Sub

    Public Overrides Function Version() As String
        Return "2024.004"
    End Function
End Class
End Namespace
