' Defines an EFA update step: Run passes the school key to the inherited MotherRun, and ChildRun
' hands BdItem.Efa to AnonimizadorBDs.UpdateScript.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports LorroTix
Imports LorroTix.EFAOrmModel

Namespace LorroTix
Friend Class EFA_202401
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Efa
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 04, 11, 18, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The school key is not passed on, so this call is chosen only by the EFA database item.
        AnonimizadorBDs.UpdateScript(BdItem.Efa)

    End Sub

    Public Overrides Function Version() As String
        ' A fixed string in year.sequence form, the same pattern the other steps here use.
        Return "2024.001"
    End Function
End Class
End Namespace
