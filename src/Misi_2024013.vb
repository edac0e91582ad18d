' Describes a database update aimed at BdItem.BancoTeste, reports its version string and creation
' time, and runs by passing the caller's pkEscola to the inherited MotherRun.
Namespace LorroTix
Partial Friend Class Misi_2024013
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BancoTeste
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.013"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 12, 13, 10, 30, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run adds no logic of its own, so all update work happens in MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
