Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023004
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The target database is BdItem.Escola, the same as in the other steps.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 4, 12, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the school key unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' This step registers a single 25-hour module. It is the only level-4 call in these files
    ''' whose course and area arguments are all empty strings.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' As in step 2023.001 the course fields are empty, but the level here is 4 rather than 0.
        CriaUFCD("10319", "Liderança e coaching", 25, "", "", "", "", 4)
    End Sub

End Class
End Namespace
