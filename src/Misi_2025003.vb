Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025003
    Inherits MisiHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Fixed to GEST. Nothing at run time picks another item.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.003"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Built from year, month, day, hour, minute and second, so the value's Kind is
            ' Unspecified.
            Return New Date(2025, 2, 12, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' A single 25-hour, level 4 unit with blank reference code, course code, course and reference
    ''' arguments.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The arguments go in this order: code, name, hours, reference code, course code, course,
        ' reference, level. This is the order the 2025.005 step fills from its named variables.
        CriaUFCD("7464", "Língua inglesa - apresentação e informação", 25, "", "", "", "", 4)

    End Sub


End Class
End Namespace
