' Makes a single update that sets AplicacaoOrigem to 2 on non-teaching activity rows with a fixed
' activity key and academic year, where the column is still null. Run forwards the school key to
' MotherRun, and the ChildRun that issues the update does not use it.
Namespace LorroTix
Friend Class Regular_2012297
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.297"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 15, 16, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Because of the null test, rows already set are skipped, so a second run changes no rows.
        InovarMais.Core.SQL.X(LorroTix.Bd.Current, "update P_ProfessorActividadesNaoLectivas set AplicacaoOrigem=2  Where FK_ActividadeNaoLectiva = 11 and AplicacaoOrigem is null  AND AnoLectivo=2017", InovarMais.Core.SQL.EmptyParam)
    End Sub
End Class
End Namespace
