' Rewrites Exame12Ano by discipline alone, for every student and habilitation: discipline 1019
' becomes 1, discipline 1022 becomes 0.
Namespace LorroTix
Friend Class Ident_2025016
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 6, 18, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.016"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both statements go in one batch; they touch different disciplines, so their order does
        ' not matter, and running again leaves the same values.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Ident, "update d_habilitacoessecundarionotas set exame12ano = 1 where FK_Disciplina = 1019;
update d_habilitacoessecundarionotas set exame12ano = 0 where FK_Disciplina = 1022;", InovarMais.Core.SQL.EmptyParam)
    End Sub
End Class

End Namespace
