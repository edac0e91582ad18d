Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Adds one teaching level and nothing else. Run only hands pkEscola on to MotherRun, and
    ''' ChildRun ignores pkEscola and passes fixed values to CriaNivelEnsino.
    ''' </summary>
    Friend Class Misi_2015008
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' A constant value, so each read returns the same timestamp. It is kept apart from
                ' the Version string below.
                Return New Date(2015, 9, 16, 20, 37, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Id 46, "420" and 3800 extend the levels from 2015.005 and 2015.006 by one more step
            ' of 1, 10 and 100.
            Me.CriaNivelEnsino(46, "Ensino Profissional", "Prof", "420", 3800)
        End Sub

        Public Overrides Function Version() As String
            ' The dotted form of the class-name suffix 2015008.
            Return "2015.008"
        End Function

    End Class
End Namespace
