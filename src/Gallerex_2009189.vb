' Update step whose only work, in ChildRun, is to pass itself to AnonimizadorBDs.UpdateScript. Run
' goes through the inherited MotherRun, and Bd, CreatedOn and Version identify the target database
' and the step.
Imports InovarMais

Namespace LorroTix
Class Gallerex_2009189
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.189"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 4, 19, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.189"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        AnonimizadorBDs.UpdateScript(Me)

    End Sub


End Class
End Namespace
