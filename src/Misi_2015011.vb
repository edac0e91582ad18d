' Update step for the Sdic database, tagged version 2015.011, that sets Disciplina to
' 'Acompanhamento e Improvisação' on the DisciplinasMISI rows whose CodDisc is '21203'. Run
' forwards the school key to MotherRun.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015011
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 11, 23, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The statement is written inline with fixed literals and takes no parameters. A rerun
            ' writes the same name again, so repeating it leaves matching rows as they were.
            Dim sqlText As String = "update DisciplinasMISI set  Disciplina = 'Acompanhamento e Improvisação' where CodDisc ='21203'"
            SQL.X([Shared].BdItem.Sdic, sqlText, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.011"
        End Function

    End Class
End Namespace
