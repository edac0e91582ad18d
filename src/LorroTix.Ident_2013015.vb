' Changes FK_Disciplina from 431 to 32 on 2013 rows of H_Horario. It only touches rows whose
' M_Turma row in the QXP database has FK_Ano 49, which it finds with a cross-database join.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Ident_2013015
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
            Return New Date(2013, 9, 13, 19, 9, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' When QXP cannot be reached, the join target cannot be resolved, so the update is skipped
        ' instead of failing.
        If (Not SQL.CanConnectTo(BdItem.QXP)) Then
            Return
        End If
        ' The QXP database name becomes part of the three-part name nomeBd.dbo.M_Turma inside the
        ' query that runs on CP.
        Dim nomeBd As String = SQL.GetBdName(BdItem.QXP)
        SQL.X(BdItem.CP, "UPDATE H_Horario SET FK_Disciplina = 32, ModifiedBy = '" & By() & "', ModifiedOn = GETDATE() FROM H_Horario JOIN " & nomeBd & ".dbo.M_Turma ON FK_Turma = PK_Turma WHERE AnoLectivo = 2013 AND FK_Disciplina = 431 AND FK_Ano = 49", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.015"
    End Function
End Class

End Namespace
