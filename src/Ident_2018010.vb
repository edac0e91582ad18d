' Adds two indexes to the Horario table through the inherited CriaIndex, which receives the table,
' the index name and two column lists. Run defers to the inherited MotherRun, and the index work
' sits in the ChildRun override.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports LorroTix.TORMERIO

Namespace LorroTix
Friend Class Ident_2018010
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 10, 16, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.010"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The first index takes Fk_Turma and Dia in the first list, with the key, turn, teacher,
        ' subject and option-group columns in the second.
        CriaIndex(TORMERIO.Tables.Horario,
                  "Idx_H_Horario_PK_Horario_NumeroTurno_FK_Professor_FK_Disciplina_FK_GrupoOpcaoDisciplinar",
                  {Horario.Columns.Fk_Turma, Horario.Columns.Dia},
                  {Horario.Columns.Pk_Horario, Horario.Columns.NumeroTurno, Horario.Columns.Fk_Professor,
                   Horario.Columns.Fk_Disciplina, Horario.Columns.Fk_GrupoOpcaoDisciplinar})

        ' The second index takes Dia alone in the first list, and Fk_Turma moves into the second
        ' list with the other columns.
        CriaIndex(TORMERIO.Tables.Horario,
                  "Idx_H_Horario_PK_Horario_NumeroTurno_FK_Professor_FK_Turma_FK_Disciplina_FK_GrupoOpcaoDisciplinar",
                  {Horario.Columns.Dia},
                  {Horario.Columns.Pk_Horario, Horario.Columns.NumeroTurno, Horario.Columns.Fk_Professor,
                   Horario.Columns.Fk_Turma, Horario.Columns.Fk_Disciplina, Horario.Columns.Fk_GrupoOpcaoDisciplinar})
    End Sub

End Class
End Namespace
