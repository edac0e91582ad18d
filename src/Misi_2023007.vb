Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023007
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The target database is BdItem.Escola, like the other five steps.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.007"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 10, 20, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the school key unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The one call here is the only one in these six files that passes level 0. It passes the same
    ''' four empty strings as step 2023.004, and code 9863 is not used by any of the other five
    ''' steps.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Like step 2023.001, course fields are empty and level is 0. Only code, title and 25
        ' hours are given.
        CriaUFCD("9863", "Escuta musical ativa", 25, "", "", "", "", 0)
    End Sub

End Class
End Namespace
