' Deletes rows from ProfessorPresenteSumario whose Fk_Professor is 0, but only where the same
' Fk_ProfessorSumario has more than one row. The statement is a single SQL text built from
' DALENSINOBASICO table and column constants and run by Core.SQL.X. ChildRun does not use
' pkEscola.
Imports SubSonic
Imports i9.Services
Namespace LorroTix

    Friend Class Regular_2012312
        Inherits RegularHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2012.312"
        End Function

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 2, 28, 11, 45, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim query As String = "DELETE FROM " & DALENSINOBASICO.Tables.ProfessorPresenteSumario & Environment.NewLine &
                                 "WHERE " & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Pk_ProfessorPresenteSumario & " IN (" & Environment.NewLine &
                                 "    SELECT PPS." & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Pk_ProfessorPresenteSumario & Environment.NewLine &
                                 "    FROM " & DALENSINOBASICO.Tables.ProfessorPresenteSumario & " PPS" & Environment.NewLine &
                                 "    JOIN (" & Environment.NewLine &
                                 "        SELECT " & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Fk_ProfessorSumario & ", COUNT(" & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Pk_ProfessorPresenteSumario & ") AS N_Assinaturas" & Environment.NewLine &
                                 "        FROM " & DALENSINOBASICO.Tables.ProfessorPresenteSumario & Environment.NewLine &
                                 "        GROUP BY " & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Fk_ProfessorSumario & Environment.NewLine &
                                 "        HAVING COUNT(" & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Pk_ProfessorPresenteSumario & ") > 1" & Environment.NewLine &
                                 "    ) AS A ON PPS.FK_ProfessorSumario = A.FK_ProfessorSumario" & Environment.NewLine &
                                 "    WHERE " & DALENSINOBASICO.ProfessorPresenteSumario.Columns.Fk_Professor & " = 0)"

            Core.SQL.X(Core.Shared.BdItem.Ensino, query)
        End Sub
    End Class

End Namespace
