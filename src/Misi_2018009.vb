' Registers one UFCD for referential 811180 through the inherited CriaUFCD; Run hands the school
' key to MotherRun, and Version names the update.
Namespace LorroTix
Class Misi_2018009
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2018.009"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 9, 13, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Area code "811" is the first three digits of "811180"; the final argument is 2 here, not
        ' the 4 used in most other updates.
        CriaUFCD("6923", "Língua espanhola – serviço de andares", 25, "811180", "811", "Hotelaria e Restauração", "Empregado/a de Andares", 2)
    End Sub

End Class
End Namespace
