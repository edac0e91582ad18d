' Sets Exame12Ano on the grade rows of disciplines 168 and 379 in active habilitations of students
' enrolled in a 2024 class with FK_Ano 16. Those flags feed the rows counted by the exam check in
' Ident_2025014.
Namespace LorroTix
Friend Class Ident_2025015
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 6, 6, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.015"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Student keys come from the school database through its fully qualified name; rows
        ' already at 1 are set again, so rerunning changes nothing.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Ident, $"update D_HabilitacoesSecundarioNotas set Exame12Ano = 1
from D_HabilitacoesSecundario
join D_HabilitacoesSecundarioNotas on PK_HabilitacoesSecundario = FK_HabilitacoesSecundario
where fk_aluno in (
select fk_aluno
from {InovarMais.Core.SQL.GetBdName(InovarMais.Core.Shared.BdItem.MyEscola)}.dbo.m_turma
join {InovarMais.Core.SQL.GetBdName(InovarMais.Core.Shared.BdItem.MyEscola)}.dbo.M_Matricula on PK_Turma = FK_Turma
where anolectivo = 2024 and FK_Ano = 16) and Activo = 1 and FK_Disciplina in (168, 379)", InovarMais.Core.SQL.EmptyParam)
    End Sub
End Class

End Namespace
