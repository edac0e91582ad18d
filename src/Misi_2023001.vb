' Passes a single entry to the inherited CriaUFCD. Its four trailing strings are empty and its
' final number is 0, where the 2022.003 step fills those arguments in. Bd, Version, CreatedOn and
' Run follow the same pattern as the other steps.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023001
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.001"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 1, 6, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaUFCD("9761", "Liderança, gestão e motivação de equipas", 25, "", "", "", "", 0)
    End Sub

End Class
End Namespace
