' Adds the 'SS' entry to Nacionalidade_MISI as a versioned IUpdateBD step. Run forwards pkEscola
' to the inherited MotherRun, and ChildRun passes one guarded statement to X.
Imports InovarMais.Core.SQL

Namespace LorroTix

Friend Class Misi_2022002
    Inherits MisiHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.REPORTS
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.002"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 3, 3, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The existence test checks Sigla only, so a repeat run inserts nothing once any 'SS' row
        ' is present, whatever its Nacionalidade text.
        Dim Sql As String = "IF NOT EXISTS(SELECT PK_NacionalidadeMISI FROM Nacionalidade_MISI WHERE Sigla = 'SS') " &
                            "INSERT INTO Nacionalidade_MISI (Sigla, Nacionalidade) VALUES ('SS', 'Sudão do Sul')"
        X(MISIBD, Sql, EmptyParam)
    End Sub

End Class
End Namespace
