' Repoints the C_MatrizCurricular rows of official courses 635 to 638 from subject 1053 to subject
' 1055 in one UPDATE … FROM join.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012403
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.403"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 9, 19, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Only rows still on 1053 match, so a repeated run changes nothing, and rows of other
        ' courses keep 1053.
        Dim dt = SQL.Q(BdItem.Regular, "update c_matrizcurricular set FK_Disciplina = 1055 from c_curso join C_MatrizCurricular on PK_Curso = FK_Curso where Codigo_Interno in (635,636,637,638) and CursoOficial = 1 and FK_Disciplina = 1053", SQL.EmptyParam)
    End Sub

End Class
End Namespace
