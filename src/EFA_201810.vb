' An update step that adds created/modified audit columns to S_Sumario through the inherited
' CriaCampo.
Imports InovarMais

Namespace LorroTix
Friend Class EFA_201810
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 4, 10, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' No NULL clause is given, so each column's nullability follows the server's ANSI null
        ' settings. These use VARCHAR(255), not the 250 used by CriaTabela and EFA_201805.
        CriaCampo("CreatedBy", "S_Sumario", "VARCHAR(255)")
        CriaCampo("CreatedOn", "S_Sumario", "DATETIME")
        CriaCampo("ModifiedBy", "S_Sumario", "VARCHAR(255)")
        CriaCampo("ModifiedOn", "S_Sumario", "DATETIME")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.010"
    End Function

End Class
End Namespace
