' Declares GEST update 2025.002, which hands the school key to the inherited MotherRun and, in its
' ChildRun override, asks the inherited CriaUFCD for three units.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025002
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.002"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 1, 31, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Each call leaves the reference and course fields empty and uses level 4; the third
        ' argument is 25 for the first two units and 50 for 9864.
        CriaUFCD("10498", "Técnicas de corpo - contacto e composição", 25, "", "", "", "", 4)
        CriaUFCD("10484", "Construção de personagem", 25, "", "", "", "", 4)
        CriaUFCD("9864", "Escrita de canções", 50, "", "", "", "", 4)

    End Sub


End Class
End Namespace
