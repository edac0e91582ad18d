' Deletes the exam-to-discipline links in M_LigacaoExameDisciplinaENES whose joined
' C_DisciplinaENES row has CodExame 714 and FK_Disciplina 186, on the database that Bd returns.
' Run hands off to the inherited MotherRun, and ChildRun holds the single statement.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Regular_2012322

    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The join lets the delete filter on the exam code and discipline columns. A second run
        ' finds no matching rows and deletes nothing.
        SQL.X(Bd, "delete M_LigacaoExameDisciplinaENES from M_LigacaoExameDisciplinaENES join C_DisciplinaENES on FK_DisciplinaENES = PK_Disciplinaenes where CodExame = 714 and FK_Disciplina = 186", SQL.EmptyParam)
    End Sub


    Public Overrides Function Version() As String
        Return "2012.322"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 18, 11, 11, 0)
        End Get
    End Property

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Proinfante
        End Get
    End Property

    ''' <summary>
    ''' Only forwards pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
