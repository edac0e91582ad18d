' Asks the inherited CriaCampo helper for a column EscalaoASE on M_Matricula with the definition
' VARCHAR(50) NULL, as one versioned InovarMais update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_202002
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 12, 18, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The NULL in the definition lets existing M_Matricula rows take the new column without
        ' needing a default.
        CriaCampo("EscalaoASE", "M_Matricula", "VARCHAR(50) NULL", Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2020.002"
    End Function

End Class
End Namespace
