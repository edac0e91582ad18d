' Changes the type of CandidaturasPagamento.IdDocumento to VARCHAR(100) through the base helper
' AlteraTipoDeCampo; Run forwards to the base MotherRun.
Namespace LorroTix
Friend Class Ident_2026008
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 8, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.008"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The target type is given as SQL text; no connection is opened here, and pkEscola is not
        ' used.
        AlteraTipoDeCampo("CandidaturasPagamento", "IdDocumento", "VARCHAR(100)")


    End Sub

End Class
End Namespace
