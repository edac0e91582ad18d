' Update step for the Sdic database, tagged version 2015.010, that passes the text of the embedded
' resource curso_813189.sql to SQL.X with SQL.EmptyParam. Run forwards the school key to
' MotherRun.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015010
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 10, 30, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' ChildRun ignores pkEscola, so the text sent is the same for every school the step is
            ' run for.
            Dim sqlText As String = EmbededResourceLoader.LoadEmbeddedText("curso_813189.sql")
            SQL.X([Shared].BdItem.Sdic, sqlText, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.010"
        End Function

    End Class
End Namespace
