' Defines one EFA database update step: Run forwards the school key to the inherited MotherRun,
' and ChildRun calls CriaCampo with ValidaHorasSumario, M_Turma and BIT.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_202301
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Efa
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed timestamp, the same on every call.
            Return New Date(2023, 2, 16, 15, 35, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("ValidaHorasSumario", "M_Turma", "BIT", Nothing)
    End Sub

    Public Overrides Function Version() As String

        Return "2023.001"
    End Function
End Class
End Namespace
