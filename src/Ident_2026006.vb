' Schema update with version string 2026.006 against DeGlobal that adds waiting-list and note
' fields. It adds a PermiteListaEspera flag on AtividadeExtraConfigGeral, and a ListaEspera flag
' and an Observacoes text on AtividadeExtraAluno.
Namespace LorroTix
Friend Class Ident_2026006
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.DeGlobal
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 04, 06, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adiciona PermiteListaEspera na AtividadeExtraConfigGeral
        CriaCampo("PermiteListaEspera", "AtividadeExtraConfigGeral", BDs.DataType.BIT, False)

        ' Adiciona campos de controlo de presença
        CriaCampo("ListaEspera", "AtividadeExtraAluno", BDs.DataType.BIT, False)
        ' The BIT fields pass False as the last argument, but Observacoes passes Nothing, so it is
        ' created without that value.
        CriaCampo("Observacoes", "AtividadeExtraAluno", BDs.DataType.VARCHAR_2000, Nothing)
    End Sub
End Class
End Namespace
