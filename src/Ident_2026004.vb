Namespace LorroTix
''' <summary>
''' Adds a per-student flag on external-user relations that chooses which app the student uses.
''' </summary>
Friend Class Ident_2026004
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.DeGlobal
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 03, 17, 16, 25, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Novo campo para controlar se o aluno usará a app antiga (2024/2025) do Inovar Sige, ou a nova integrada no Mais Mobile (2025/2026)
        CriaCampo("InovarSigeDisponivelApp", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)
    End Sub
End Class
End Namespace
