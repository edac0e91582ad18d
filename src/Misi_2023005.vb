' Changes one spelling of a value in the nacionalidade_misi table of the BdItem.Escola database,
' using a single SQL UPDATE issued from ChildRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023005
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.005"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 6, 21, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The values are written inline, so SQL.EmptyParam supplies no parameters. The WHERE
        ' clause matches only the old spelling, so a second run finds no rows and changes nothing.
        SQL.X(BdItem.Escola, "UPDATE nacionalidade_misi SET Nacionalidade='Bielorrússia' WHERE Nacionalidade='Bielo-Rússia'", SQL.EmptyParam)
    End Sub

End Class
End Namespace
