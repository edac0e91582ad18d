' Renames the NumMinutosUmTempoLectivo column of D_EscolasAgrupamento to a name ending in _unused,
' so the data stays in place under the new name. The per-year copy of those values is made by the
' backfill in Ident_2013012 into D_EscolasAgrupamentoConfiguracoesAnoLectivo.
Namespace LorroTix

Friend Class Ident_2013013
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 8, 29, 12, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        AlteraNomeCampoNaTabela("D_EscolasAgrupamento", "NumMinutosUmTempoLectivo", "NumMinutosUmTempoLectivo_unused")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.013"
    End Function
End Class

End Namespace
