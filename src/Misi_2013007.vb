' Schema update step for the Planeamento database. When Run is called through MotherRun, it adds a
' single training area using the helper's CriaAreaFormacao.
Imports InovarMais

Namespace LorroTix
Class Misi_2013007
    Inherits MisiHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The fixed id 37, the value 4, the name and the code string are passed to the helper
        ' unchanged.
        Call CriaAreaFormacao(37, 4, "Transportes", "840")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.007"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 3, 18, 9, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
