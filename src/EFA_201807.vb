' An update step whose ChildRun only hands itself to AnonimizadorBDs.UpdateScript.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Friend Class EFA_201807
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 5, 23, 15, 25, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.007"
    End Function

    ''' <summary>
    ''' Forwards the school key to the inherited MotherRun.
    ''' </summary>
    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        AnonimizadorBDs.UpdateScript(Me)

    End Sub

End Class
End Namespace
