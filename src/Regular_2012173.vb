' Update step 2012.173 that finishes moving vocational module grades into Avaliacao, reading them
' from the Nota_unused and DataNota_unused columns renamed in Regular_2012172. One query selects
' the candidate grades. Then, for each row, the step checks Avaliacao for an existing grade and
' inserts only when none is found, one parameterised statement at a time.
Imports Inovarmais.Core.Extensions
Imports Inovarmais.Core.Extensions.Data
Imports Inovarmais.Core.Shared
Imports Inovarmais.Core.SQL
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Regular_2012173
    Inherits RegularHelper

    Implements IUpdateBD

    ''' <summary>
    ''' The query repeats the joins of MigraNotasVocacional in Regular_2012172 but drops its Activo
    ''' and per-row date checks, keeping only the lowest-FK_Professor rule. Grades that step skipped
    ''' because that teacher had no active covering row are picked up now.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Terminar migracao das notas dos vocacionais:
        Using NotasParaPassar = Q(Inovarmais.Core.Shared.BdItem.Inovar, "select OP.FK_Professor, M.FK_Aluno, MMC.FK_MatrizCurricular, MMC.PK_MatrizModuloVocacional, LMMC.DataNota_unused, LMMC.Nota_unused, M.FK_Nivel, " &
          "T.AnoLectivo, T.PK_Turma from V_LinhaMatriculaModuloVocacional LMMC join V_MatrizModuloVocacional MMC " &
          "on LMMC.FK_MatrizModuloVocacional = MMC.PK_MatrizModuloVocacional join M_OfertaCurricular OC on " &
          "MMC.FK_MatrizCurricular = OC.FK_MatrizCurricular join M_OfertaTurno OT on OC.PK_OfertaCurricular = " &
          "OT.FK_OfertaCurricular join M_LinhaMatricula LM on OT.PK_OfertaTurno = LM.FK_OfertaTurno and " &
          "LMMC.FK_LinhaMatricula = LM.PK_LinhaMatricula join M_Matricula M on LM.FK_Matricula = M.PK_Matricula " &
          "join M_Turma T on M.FK_Turma = T.PK_Turma and OC.FK_Turma = T.PK_Turma join M_OfertaProfessor OP on " &
          "OT.PK_OfertaTurno = OP.FK_OfertaTurno where ISNULL(LMMC.Nota_unused, '') <> '' and " &
          "OP.FK_Professor = (select min(OPP.FK_Professor) from M_OfertaProfessor OPP where OPP.Inicio <= LMMC.DataNota_unused and " &
          "OPP.Fim >= LMMC.DataNota_unused and OPP.FK_OfertaTurno = OT.PK_OfertaTurno)", EmptyParam)
            For Each curNota As DataRow In NotasParaPassar.Rows
                Dim Professor As String = curNota.Try("FK_Professor", 0)
                Dim Aluno As String = curNota.Try("FK_Aluno", 0)
                Dim Disciplina As String = curNota.Try("FK_MatrizCurricular", 0)
                Dim Modulo As String = curNota.Try("PK_MatrizModuloVocacional", 0)
                ' A missing date falls back to the DateTime built here; ids fall back to 0 and are
                ' held as strings, matching the earlier SQL casts.
                Dim Data = curNota.Try("DataNota_unused", New DateTime(1900, 1, 1))
                Dim Nota = curNota.Try("Nota_unused")
                Dim PKAno = curNota.Try("FK_Nivel", 0)
                Dim AnoLectivo = curNota.Try("AnoLectivo", 0)
                Dim PKTurma = curNota.Try("PK_Turma", 0)

                ' One array serves both the lookup and the insert; @professor is passed separately
                ' to each call.
                Dim pars = New SqlClient.SqlParameter() {New SqlParameter("@aluno", Aluno),
                                                         New SqlParameter("@disciplina", Disciplina),
                                                         New SqlParameter("@modulo", Modulo),
                                                         New SqlParameter("@data", Data),
                                                         New SqlParameter("@nota", Nota),
                                                         New SqlParameter("@pkano", PKAno),
                                                         New SqlParameter("@anolectivo", AnoLectivo),
                                                         New SqlParameter("@pkturma", PKTurma),
                                                         New SqlParameter("@by", Me.By())}

                ' A grade already in Avaliacao for the same Aluno, Disciplina, Modulo and
                ' AnoLectivo is skipped, whatever its Professor or Data. This keeps rows from the
                ' 2012172 insert, and from earlier iterations, from being duplicated when the
                ' query returns one row per matching M_OfertaProfessor row.
                Using existe = Q(Inovarmais.Core.Shared.BdItem.Inovar, "select Id from Avaliacao where Aluno = @aluno and Disciplina = @disciplina and Modulo = @modulo and AnoLectivo = @anolectivo", New SqlParameter("@professor", Professor), pars)
                    If existe.Rows.Count > 0 Then
                        Continue For
                    End If
                End Using

                ' CreatedBy and ModifiedBy come from @by, and both timestamps come from the
                ' server's getdate().
                X(Inovarmais.Core.Shared.BdItem.Inovar, "insert into Avaliacao " &
                         "(Professor, Aluno, Disciplina, Modulo, Data, Nota, " &
                         "PK_Ano, AnoLectivo, PK_Turma, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                         "values " &
                         "(@professor, @aluno, @disciplina, @modulo, @data, @nota, " &
                         "@pkano, @anolectivo, @pkturma, getdate(), @by, getdate(), @by)", New SqlParameter("@professor", Professor), pars)
            Next
        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2012.173"
    End Function

    Public ReadOnly Property Bd As Inovarmais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Inovarmais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #7/28/2014 6:43 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
