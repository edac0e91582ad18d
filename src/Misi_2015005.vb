' Update step for the Sdic database, tagged version 2015.005, that adds two teaching-level records
' through the inherited CriaNivelEnsino helper. Run passes the school key on to the base class's
' MotherRun, and ChildRun does not use that key.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015005
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 8, 27, 10, 38, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Both calls share one argument shape: a numeric id, a full name, a short label, a
            ' code string and a number. The rows differ only in those values.
            Me.CriaNivelEnsino(43, "Profissionalizante - 2 anos", "Prof - 2", "390", 3500)
            Me.CriaNivelEnsino(44, "Profissionalizante - 3 anos", "Prof - 3", "400", 3600)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.005"
        End Function

    End Class
End Namespace
