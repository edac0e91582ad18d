' Update step for the Principal database item: Run hands the school key to the inherited
' MotherRun, and ChildRun adds one level through CriaNivelEnsino.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026001
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Principal
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.001"
    End Function

    Public ReadOnly Property CreatedOn As New Date(2026, 2, 2, 16, 45, 0) Implements IUpdateBD.CreatedOn

    Sub new()
    End Sub

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Int32)
        ' All five arguments are fixed literals, so repeated runs pass identical values.
        CriaNivelEnsino(48, "Curso Livre", "CL", "440", 4000)
    End Sub

End Class
End Namespace
