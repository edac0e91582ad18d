' Targets the R database and, from ChildRun, passes this instance typed as IUpdateBD to
' AnonimizadorBDs.UpdateScript; the class itself supplies only Bd, CreatedOn, Version and the Run
' hand-off to MotherRun.
Namespace LorroTix
Class Regular_2012315
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 5, 16, 18, 20, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2012.315"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Typed as the interface so the callee receives Bd and CreatedOn through IUpdateBD.
        Dim UpdateBD As IUpdateBD = Me

        'SCRIPT SQLANONIMIZADOR


        AnonimizadorBDs.UpdateScript(UpdateBD)


    End Sub

End Class
End Namespace
