' Update step 2012.172 that reshapes vocational module data in the Inovar database. ChildRun calls
' EliminaTabela on M_TurmaOfertaCEF, moves retired columns to names ending in _unused, creates and
' prefills V_DistribuicaoModuloVocacional, copies module grades into Avaliacao and finally adds
' discipline 581 to qualifying courses. Regular_2012173 later reads the grade columns under their
' _unused names.
Imports Inovarmais.Core.Shared
Imports Inovarmais.Core.SQL
Imports Inovarmais.Core.Extensions
Imports Inovarmais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012172
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'M_TurmaOfertaCEF
        Me.EliminaTabela("M_TurmaOfertaCEF")

        'Resolver Problema com campos defeituosos:
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "FK_ModuloVocacional", "FK_ModuloVocacional_unused")
        Me.AlteraNomeCampoNaTabela("V_MatrizModuloVocacional", "FK_ModuloVocacional", "FK_ModuloVocacional_unused")

        'Fazer alteracao da BD:
        Dim FieldsAndTypes = New Dictionary(Of String, BDs.DataType)
        FieldsAndTypes("FK_MatrizModuloVocacional") = BDs.DataType.INT
        FieldsAndTypes("FK_Ano") = BDs.DataType.INT
        FieldsAndTypes("CargaHoraria") = BDs.DataType.FLOAT
        ' The prefill and the CargaTotalHoras rename run only when CriaTabela returns True, so a
        ' run where it returns False inserts no further distribution rows.
        If Me.CriaTabela("V_DistribuicaoModuloVocacional", FieldsAndTypes, "") Then
            'Pre-preencher com as disciplinas disponiveis:
            Me.PreencheDistribuicoesDosModulosDisponiveis()

            Me.AlteraNomeCampoNaTabela("V_MatrizModuloVocacional", "CargaTotalHoras", "CargaTotalHoras_unused")
        End If

        'Migrar notas:
        Me.MigraNotasVocacional()

        'Mudar nome dos campos das notas:
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "FK_Alinea1P", "FK_Alinea1P_unused")
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "FK_Alinea2P", "FK_Alinea2P_unused")
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "FK_Alinea3P", "FK_Alinea3P_unused")
        ' Nota and DataNota are renamed only after MigraNotasVocacional, whose insert selects
        ' LMMC.Nota and LMMC.DataNota; renaming them first would break that query.
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "Nota", "Nota_unused")
        Me.AlteraNomeCampoNaTabela("V_LinhaMatriculaModuloVocacional", "DataNota", "DataNota_unused")

        Me.AdicionaADisciplinaPraticaNosCursosVocacionais()

    End Sub

    Private Sub PreencheDistribuicoesDosModulosDisponiveis()
        Dim BdNameDocentes = GetBdName(BdItem.Docentes)
        ' Inserts one row per matrix module and per D_NomeAnoEscolar row sharing the course's
        ' FK_NivelEnsino, reading that table from the Docentes database whose name FormatWith puts
        ' into {0}. Only the row whose Designacao is '1' gets the module's CargaHorariaTotal: a
        ' 60-hour module in a level with Designacao '1', '2', '3' yields 60, 0, 0.
        X(BdItem.Inovar, "insert into V_DistribuicaoModuloVocacional (FK_MatrizModuloVocacional, FK_Ano, CargaHoraria, CreatedBy, CreatedOn, ModifiedBy, ModifiedOn)" &
          "select PK_MatrizModuloVocacional, PK_NomeAnoEscolar, case when (A.Designacao = '1') then CargaHorariaTotal else 0 end, @by, getdate(), @by, getdate() from V_MatrizModuloVocacional join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular join C_Curso C on FK_Curso = PK_Curso join {0}.dbo.D_NomeAnoEscolar A on C.FK_NivelEnsino = A.FK_NivelEnsino".FormatWith(BdNameDocentes), New SqlClient.SqlParameter("@by", By()), New SqlClient.SqlParameter() {})
    End Sub

    ''' <summary>
    ''' Copies every grade with a non-empty Nota into Avaliacao, with ids cast to varchar(10). The
    ''' teacher is the lowest FK_Professor among the turno's M_OfertaProfessor rows whose Inicio to
    ''' Fim covers DataNota. That teacher must also hold an active row covering the date; otherwise
    ''' the grade is not copied here.
    ''' </summary>
    Private Sub MigraNotasVocacional()
        Dim API As New Inovarmais.Avaliacoes.API(Me.By())

        'O professor associado é o primeiro professor ligado à turma na respectiva data 

        X(BdItem.Inovar, "insert into Avaliacao  (Professor, Aluno, Disciplina, Modulo, Data, Nota, " &
          "PK_Ano, AnoLectivo, PK_Turma, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) select cast(OP.FK_Professor as varchar(10)), " &
          "cast(M.FK_Aluno as varchar(10)), cast(MMC.FK_MatrizCurricular as varchar(10)), " &
          "cast(MMC.PK_MatrizModuloVocacional as varchar(10)), LMMC.DataNota, LMMC.Nota, M.FK_Nivel, " &
          "T.AnoLectivo, T.PK_Turma, getdate(), @by, " &
          "getdate(), @by from V_LinhaMatriculaModuloVocacional LMMC join V_MatrizModuloVocacional MMC " &
          "on LMMC.FK_MatrizModuloVocacional = MMC.PK_MatrizModuloVocacional join M_OfertaCurricular OC on " &
          "MMC.FK_MatrizCurricular = OC.FK_MatrizCurricular join M_OfertaTurno OT on OC.PK_OfertaCurricular = " &
          "OT.FK_OfertaCurricular join M_LinhaMatricula LM on OT.PK_OfertaTurno = LM.FK_OfertaTurno and " &
          "LMMC.FK_LinhaMatricula = LM.PK_LinhaMatricula join M_Matricula M on LM.FK_Matricula = M.PK_Matricula " &
          "join M_Turma T on M.FK_Turma = T.PK_Turma and OC.FK_Turma = T.PK_Turma join M_OfertaProfessor OP on " &
          "OT.PK_OfertaTurno = OP.FK_OfertaTurno where OP.Activo <> 0 and OP.Inicio <= LMMC.DataNota and OP.Fim >= LMMC.DataNota and ISNULL(LMMC.Nota, '') <> '' and " &
          "OP.FK_Professor = (select min(OPP.FK_Professor) from M_OfertaProfessor OPP where OPP.Inicio <= LMMC.DataNota and " &
          "OPP.Fim >= LMMC.DataNota and OPP.FK_OfertaTurno = OT.PK_OfertaTurno)", 1000, New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@by", By())})

    End Sub

    Private Sub AdicionaADisciplinaPraticaNosCursosVocacionais()
        Const DisciplinaPS As Integer = 581

        Me.CriaDisciplina(DisciplinaPS, "Prática Simulada", "P.S.", "PS", 1, True)

        ' Selects courses with FK_NivelEnsino from 28 to 35 that have no C_MatrizCurricular row
        ' for 581 yet, so courses already given the discipline are skipped on a rerun.
        Using Cursos = Q(BdItem.Inovar, "select distinct Codigo_Interno, CursoOficial, FK_NivelEnsino, AnoLectivoInicio from C_Curso " &
                                        "where FK_NivelEnsino between 28 and 35 " &
                                        "and (select count(*) from C_MatrizCurricular where FK_Disciplina = 581 and FK_Curso = PK_Curso) = 0", EmptyParam)
            For Each rCurso As DataRow In Cursos.Rows
                'Garantir que estamos a criar a modalidade de ensino certo:
                If (rCurso.Try("CursoOficial", False) OrElse rCurso.Try("AnoLectivoInicio", 0) > 2013) Then
                Else
                    ' Only courses with CursoOficial true or AnoLectivoInicio after 2013 continue,
                    ' with False and 0 as the fallback values given to Try.
                    Continue For
                End If

                'Calcular matriz - [70 no ultimo, 0 nos restantes]
                Dim cargas As New List(Of Double)
                ' Counts the D_NomeAnoEscolar rows for the course's level in the Docentes
                ' database; the level is concatenated into the SQL as an integer.
                Using rNumeroAnosNivel = Q(BdItem.Docentes, "select count(*) from D_NomeAnoEscolar where FK_NivelEnsino = " & rCurso.Try("FK_NivelEnsino", 0), EmptyParam)
                    Dim totalAnosNoNivel = rNumeroAnosNivel.FirstCell(Of Integer)(1)
                    For i As Integer = 1 To totalAnosNoNivel
                        ' Example: a level with 3 rows gives {0, 0, 70} and one with 1 row gives
                        ' {70}; a count of 0 leaves the list empty because the loop body never
                        ' runs.
                        cargas.Add(If(i = totalAnosNoNivel, 70, 0))
                    Next
                End Using

                ' Codigo_Interno takes the first-argument slot that other steps fill with a
                ' literal curriculum key, with group 'Vocacional' and 210 beside the list built
                ' above.
                Me.CriaMatrizEDistribuicaoCurricular(rCurso.Try("Codigo_Interno", 0), DisciplinaPS, 0, "Vocacional", "Vocacional", 210, cargas, 0)
            Next
        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2012.172"
    End Function

    Public ReadOnly Property Bd As Inovarmais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Inovarmais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #7/25/2014 8:52 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
