' An update step for the Imagens database that makes no schema change of its own and hands the
' work to AnonimizadorBDs.UpdateScript. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2018001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 4, 19, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Me is passed as the argument, so the routine receives this IUpdateBD together with its
        ' Bd, CreatedOn and Version values.
        AnonimizadorBDs.UpdateScript(Me)
    End Sub

End Class
End Namespace
