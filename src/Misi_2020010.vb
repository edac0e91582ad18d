' Renames UFCD 0402 in Cursos_UFCD on the Hub database; Run passes control to the inherited
' MotherRun and ChildRun holds the update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020010
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.010"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 10, 15, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Only the UFCD name column changes. The code is matched as text, so '0402' keeps its
            ' leading zero, and the next update file sets this unit's workload.
            SQL.X(BdItem.Hub, "update Cursos_UFCD set UFCD = 'Língua inglesa - logística' where CodigoUFCD = '0402'", SQL.EmptyParam)

        End Sub
    End Class
End Namespace
