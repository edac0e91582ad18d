' GEST update 2026.006 swaps CargaHorariaUnidade for two units in cursos_ufcd: UC00294 goes from
' 25 to 50 and UC00892 from 50 to 25, both under reference 481041 and level 4.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2026006
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 1, 1, 14, 27, 43)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Each update also filters on the old value, so a row already at the target is left alone
        ' and a second run matches nothing.
        SQL.X(BdItem.GEST, "update cursos_ufcd set CargaHorariaUnidade = 50 where codigoufcd = 'UC00294' AND CargaHorariaUnidade = 25 AND CodigoReferencia = '481041' and nivel = 4", SQL.EmptyParam)
        SQL.X(BdItem.GEST, "update cursos_ufcd set CargaHorariaUnidade = 25 where codigoufcd = 'UC00892' AND CargaHorariaUnidade = 50 AND CodigoReferencia = '481041' and nivel = 4", SQL.EmptyParam)

    End Sub

End Class
End Namespace
