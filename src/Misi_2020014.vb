' Sets CargaHorariaUnidade to 25 for one UFCD code, as a versioned update for the Inovar database
' reached through Run and the inherited MotherRun.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2020014
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.014"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2020, 10, 30, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Touches every row whose codigoufcd is '0402'. With no match nothing changes, and running
        ' it again leaves the same value.
        SQL.Q(InovarMais.Core.Shared.BdItem.Inovar, "update cursos_ufcd set CargaHorariaUnidade = 25 where codigoufcd = '0402'", SQL.EmptyParam)
    End Sub
End Class
End Namespace
