' Registers an IUpdateBD step for BdItem.Educacao_Formacao_Adultos that reports its own CreatedOn
' and Version values. Run forwards the school key to the inherited MotherRun. The overridden
' ChildRun ignores pkEscola and hands this instance to AnonimizadorBDs.UpdateScript.
Namespace LorroTix
Friend Class FM_201801
    Inherits FMHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.[Shared].BdItem.Educacao_Formacao_Adultos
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

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Anonimizador
        AnonimizadorBDs.UpdateScript(Me)
    End Sub
End Class
End Namespace
