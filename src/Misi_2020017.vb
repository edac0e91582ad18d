' Registers two entries through the inherited CriaUFCD helper as a versioned update for the Inovar
' database. Run hands the school key to the inherited MotherRun, and ChildRun holds the calls.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2020017
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.017"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2020, 12, 3, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both calls share the last five arguments and the value 25, and differ only in the
        ' five-digit code and the title. pkEscola is unused here.
        CriaUFCD("10300", "Danças do mundo", 25, "212373", "212", "Artes do Espetáculo", "Intérprete de Dança Contemporânea", 4)
        CriaUFCD("10304", "Teatro – prática e reflexão de movimentos expressivos", 25, "212373", "212", "Artes do Espetáculo", "Intérprete de Dança Contemporânea", 4)

    End Sub
End Class
End Namespace
