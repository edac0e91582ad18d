' Declares a GEST database update labelled version 2025.001. Run passes the school key to the
' inherited MotherRun, and the overriding ChildRun holds this update's single change.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025001
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.001"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 1, 10, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Only the code, the name, the third argument (50) and level 4 are filled in; the four
        ' reference and course fields are empty strings.
        CriaUFCD("10735", "Língua inglesa - turismo cultural e do património", 50, "", "", "", "", 4)

    End Sub


End Class
End Namespace
