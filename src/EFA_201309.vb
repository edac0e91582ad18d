' Deletes the S_Sumario rows whose Fk_Modulo is 0 and whose FK_Disciplina and FK_Turma are both
' null. Run sends this as EFA update 2013.009.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201309
    Inherits EFAHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' A row is deleted only when all three conditions hold, so a row with Fk_Modulo 0 but a
        ' turma or disciplina set is kept; a rerun finds nothing more to delete.
        SQL.X([Shared].BdItem.EFA, "delete S_Sumario where Fk_Modulo = 0 and FK_Disciplina is null and FK_Turma is null", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2013.009"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 2, 11, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace
