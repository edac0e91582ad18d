Namespace LorroTix
Partial Friend Class Misi_2016006
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            ' Returns a fixed timestamp built on every call, so every caller sees the same value.
            Return New Date(2016, 9, 19, 14, 20, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Hands pkEscola unchanged to the inherited MotherRun; this class itself supplies only the
        ' Bd and CreatedOn values.
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
