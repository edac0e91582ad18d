' Sets the workload of UFCD 0402 to 50 on the Hub database; Run passes control to the inherited
' MotherRun and ChildRun holds the update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020011
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.011"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 10, 16, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' This touches only CargaHorariaUnidade, so the name set for the same code by the
            ' 2020.010 update stays as it is; no matching row means no change.
            SQL.X(BdItem.Hub, "update Cursos_UFCD set CargaHorariaUnidade = 50 where CodigoUFCD = '0402'", SQL.EmptyParam)

        End Sub
    End Class
End Namespace
