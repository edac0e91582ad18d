' Versioned IUpdateBD step whose ChildRun makes one call to the inherited CriaUFCD, while Run
' forwards pkEscola to MotherRun.
Namespace LorroTix
Friend Class Misi_2022004
    Inherits MisiHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.REPORTS
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 5, 5, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Arguments are positional: code "6654", its title, 25, four empty strings and 2. No SQL
        ' text appears in this step.
        CriaUFCD("6654", "Ler a imprensa escrita", 25, "", "", "", "", 2)
    End Sub

End Class
End Namespace
