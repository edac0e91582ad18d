' Brings the EFA database to version 2026.003 through one CriaCampo call for
' AulaComParteAssincrona on EFA_Sumario. Run passes control to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
' ==========================================+
' 2026.003
Class EFA_202603
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 8, 18, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' When SQL Server adds a column that is NULL with a DEFAULT and no WITH VALUES, existing
        ' rows stay NULL and only later inserts that omit the value get 0. Readers should
        ' therefore expect both NULL and 0 here.
        CriaCampo("AulaComParteAssincrona", "EFA_Sumario", "INT NULL DEFAULT 0", Nothing)

    End Sub

    Public Overrides Function Version() As String
        Return "2026.003"
    End Function
End Class
End Namespace
