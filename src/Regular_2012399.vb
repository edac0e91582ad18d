' Removes the curricular distribution rows for FK_Ano 15 and 16 of the course with Codigo_Interno
' 647. It then removes the matrix rows of that course that are left without any distribution.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012399
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.399"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 7, 5, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        SQL.X(BdItem.Regular, "delete C_DistribuicaoCurricular from c_matrizcurricular join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular join c_curso on fk_curso = pk_curso where Codigo_Interno = 647 and FK_Ano in (15, 16)", SQL.EmptyParam)
        ' The left join with PK_DistribuicaoCurricular is null picks matrix rows with no remaining
        ' distribution, so this must run after the first delete. Matrix rows still used by other
        ' years stay.
        SQL.X(BdItem.Regular, "delete c_matrizcurricular from c_matrizcurricular left join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular join c_curso on fk_curso = pk_curso where Codigo_Interno = 647 and PK_DistribuicaoCurricular is null", SQL.EmptyParam)
    End Sub
End Class
End Namespace
