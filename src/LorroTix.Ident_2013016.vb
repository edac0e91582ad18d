' Moves the start of Tempo 10 in D_AnoLectivoTempoLectivo from 15:50 to 15:55. It only does this
' for rows that end at 16:35 and have FK_EscolaAgrupamentoNivelEnsino = 0.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Ident_2013016
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 27, 17, 56, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Matching on the old start time means a rerun changes nothing, because updated rows now
        ' start at 15:55. A 15:50–16:35 slot shrinks from 45 to 40 minutes.
        SQL.X(BdItem.CP, "UPDATE D_AnoLectivoTempoLectivo SET HoraInicio = '15:55' WHERE Tempo = 10 AND HoraInicio = '15:50' AND HoraTermo = '16:35' AND FK_EscolaAgrupamentoNivelEnsino = 0", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.016"
    End Function
End Class

End Namespace
