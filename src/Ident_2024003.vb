' Replaces two composite indexes on the Horario table with a single index keyed on the Dia column,
' using the inherited RemoveIndex and CriaIndex helpers. Run passes the school key to the
' inherited MotherRun, and ChildRun does the index work without opening a connection of its own.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024003 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 2, 8, 16, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.003"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Both old indexes are removed before the new one is created. The long names passed
            ' here are the only link to the indexes being dropped.
            RemoveIndex(TORMERIO.Tables.Horario, "Idx_H_Horario_PK_Horario_NumeroTurno_FK_Professor_FK_Disciplina_FK_GrupoOpcaoDisciplinar")
            RemoveIndex(TORMERIO.Tables.Horario, "Idx_H_Horario_PK_Horario_NumeroTurno_FK_Professor_FK_Turma_FK_Disciplina_FK_GrupoOpcaoDisciplinar")
            ' Dia is the single key column. The second array lists eight further columns, among
            ' them those the removed indexes were named after.
            CriaIndex(TORMERIO.Tables.Horario, "Idx_H_Horario_Dia", {TORMERIO.Horario.Columns.Dia}, {TORMERIO.Horario.Columns.Pk_Horario, TORMERIO.Horario.Columns.NumeroTurno, TORMERIO.Horario.Columns.Fk_Professor, TORMERIO.Horario.Columns.Fk_Turma, TORMERIO.Horario.Columns.Fk_Disciplina, TORMERIO.Horario.Columns.Fk_GrupoOpcaoDisciplinar, TORMERIO.Horario.Columns.Fk_ProfessorActividadeNaoLectiva, TORMERIO.Horario.Columns.Fk_HorarioAlunosDisciplinaProfessor})
        End Sub

    End Class
#End Region
End Namespace
