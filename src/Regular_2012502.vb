' Data step for the Regular target that clears the cursooficial flag on one course. Run forwards
' the school key to MotherRun, and ChildRun issues the update.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix

Class Regular_2012502
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.502"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 30, 11, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Because of the cursooficial = 1 filter, a second run matches no rows. SQL.EmptyParam is
        ' passed because the statement takes no parameters.
        SQL.X(BdItem.Regular,
            "update c_curso set cursooficial = 0 where cursooficial = 1 and codigo_interno = 9128", SQL.EmptyParam)
    End Sub

End Class
End Namespace
