Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
''' <summary>
''' Moves the IP ranges of D_GamaIPs from the EnsinoBasico database into the Ident database. Like
''' AlteraRegistosDT it is run from Ident_2019009, which hands it its version.
''' </summary>
Class Migra_GamaIPs
    Inherits IdentHelper
    Private Property _Version As String

    Public Sub New(Version As String)
        _Version = Version
    End Sub

    Public Overrides Function Version() As String
        Return _Version
    End Function

    Public Shadows Sub Run()
        Dim campos As New Dictionary(Of String, String) From {{"FK_Escola", "INT"}, {"IPFixo", "BIT"}, {"Inicio", "VARCHAR(50)"}, {"Fim", "VARCHAR(50)"}}
        ' Rows are copied only into the table created here, so a rerun copies nothing twice.
        If Not CriaTabela(TORMERIO.Tables.GamaIP, campos) Then Exit Sub
        SQL.X(BdItem.Ident, "INSERT INTO " & TORMERIO.Tables.GamaIP & " (FK_Escola, IPFixo, Inicio, Fim, CreatedOn, CreatedBy) SELECT FK_Escola, IPFixo, Inicio, Fim, GETDATE(), @by FROM " & SQL.GetBdName(BdItem.EnsinoBasico) & ".dbo.D_GamaIPs", SQL.Parameter("by", Me.By))
    End Sub
End Class
End Namespace
