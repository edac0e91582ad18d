' Brings the EFA database to version 2026.002, with Run passing control to the inherited
' MotherRun. ChildRun makes one CriaCampo call for DadosExtra on EFA_Turma.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
' ==========================================+
' 2026.002
Class EFA_202602
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 4, 23, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The definition text is NVARCHAR(MAX) NULL, so rows already in EFA_Turma need no value
        ' for it.
        CriaCampo("DadosExtra", "EFA_Turma", "NVARCHAR(MAX) NULL", Nothing)

    End Sub

    Public Overrides Function Version() As String
        Return "2026.002"
    End Function
End Class
End Namespace
