' Update step for the Sdic database, tagged version 2015.006, that adds a single teaching level
' through CriaNivelEnsino. Run only forwards the school key to MotherRun.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015006
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 8, 31, 11, 16, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Continues the values of step 2015.005: id 45 follows 44, code "410" follows "400",
            ' and 3700 follows 3600. The school key is not used here.
            Me.CriaNivelEnsino(45, "Licenciatura", "Lic", "410", 3700)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.006"
        End Function

    End Class
End Namespace
