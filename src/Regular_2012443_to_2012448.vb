' Holds four versioned database update steps. Each one is a class built on RegularHelper and
' IUpdateBD that reports a version string, a target database and a fixed creation timestamp, hands
' Run to the inherited MotherRun, and does its own work in an overridden ChildRun. The first step
' inserts C_DisciplinaENES rows for discipline 504, and the second creates two ORM tables when
' they are missing. The third creates discipline 1337 and moves records of discipline 216 to it,
' but only for courses whose internal code is 638, in both the Inovar and Legacy databases. The
' fourth moves every 1337 reference back to 216. The SQL is built by concatenating text with ids
' and key lists written directly into it, and it is sent through SQL.X with SQL.EmptyParam.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix

''' <summary>
''' Adds C_DisciplinaENES rows for discipline 504 under two codes. No statement checks for rows that
''' already exist, so each execution of ChildRun inserts the whole set again.
''' </summary>
Friend Class Regular_2012443
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Identifies this step. The number after the dot grows across the classes here: 443, 444, 446
    ''' and 448.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.443"
    End Function
    ''' <summary>
    ''' Tells IUpdateBD callers which database the step belongs to. Every class here answers Inovar,
    ''' even the ones whose batches also reach Legacy tables.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Inovar
        End Get
    End Property
    ''' <summary>
    ''' Returns a timestamp fixed in code rather than the time of execution, so every call gives the
    ''' same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 11, 2, 11, 11, 0)
        End Get
    End Property
    ''' <summary>
    ''' Satisfies IUpdateBD.Run and only forwards pkEscola to the inherited MotherRun. The
    ''' statements of this step live in ChildRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
 
    ''' <summary>
    ''' pkEscola is not used. The inserted rows are the same for every school, and the same holds
    ''' for the ChildRun of every class in this namespace.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Eighteen inserts: for each code N325 and N326, each type 2, 4 and 6 is combined with
        ' each group 25, 26 and 43, so 2 × 3 × 3 = 18 rows, all with FK_Disciplina 504. The
        ' statements are separated only by spaces, which SQL Server accepts within one batch. The
        ' blank literals and the final empty string add nothing but whitespace.
        SQL.X([Shared].BdItem.Inovar, "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 25, 2) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 26, 2) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 43, 2) " &
                                    "                                                                                                                              " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 25, 4) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 26, 4) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 43, 4) " &
                                    "                                                                                                                              " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 25, 6) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 26, 6) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N325', 504, 43, 6) " &
                                    "                                                                                                                              " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 25, 2) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 26, 2) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 43, 2) " &
                                    "                                                                                                                              " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 25, 4) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 26, 4) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 43, 4) " &
                                    "                                                                                                                              " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 25, 6) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 26, 6) " &
                                    "insert into C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina) values ('N326', 504, 43, 6) " &
                                    "", SQL.EmptyParam)
    End Sub
End Class

''' <summary>
''' Prepares storage for two ORM models through OrmLite instead of raw SQL text.
''' </summary>
Friend Class Regular_2012444
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.444"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed value like the other steps' CreatedOn; it does not depend on when the table
            ' creation runs.
            Return New Date(2023, 12, 11, 14, 53, 0)
        End Get
    End Property
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' pkEscola is not used; the tables are created the same way whatever school is passed.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' This connection comes from AlunosDataConnection.DBFactory rather than from SQL.X. The
        ' Using block disposes it after both tables are handled, and also when one of the calls
        ' throws.
        Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
            ' CreateTableIfNotExists builds the table from the model class only when it is absent,
            ' so running the step again leaves an existing table and its rows untouched.
            db.CreateTableIfNotExists(Of AlunosOrmModel.RepositorioAvaliacaoEnvio)()
            ' Same rule for the second model; nothing in the shown code makes one table depend on
            ' the other.
            db.CreateTableIfNotExists(Of AlunosOrmModel.RepositorioAvaliacaoConfig)()

        End Using
    End Sub


End Class

''' <summary>
''' Introduces discipline 1337 and moves existing records of discipline 216 to it. The move is
''' limited to courses whose Codigo_Interno is 638 and covers both the Inovar tables and the Legacy
''' tables named through bdL.
''' </summary>
Friend Class Regular_2012446
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.446"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 1, 10, 15, 30, 0)
        End Get
    End Property
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' Steps in order: request discipline 1337, find the matching courses, make sure discipline
    ''' 1337 has an ENES row with exam links, then build one update batch and send it.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Runs first, so discipline 1337 is requested before any C_DisciplinaENES row or update
        ' below refers to it. It also runs when no course matches and the method exits early.
        CriaDisciplina(1337, "História e Cultura das Artes", "HCA", "H.C.A.", 1, False)
        ' Distinct drops repeated keys so each course appears once in the IN lists. For example,
        ' course keys 12 and 40 later become the text "12, 40".
        Dim listaCursos = SQL.Q([Shared].BdItem.Inovar, "select pk_curso from C_Curso where Codigo_Interno = 638", SQL.EmptyParam).Distinct()
        ' With no course of internal code 638, the step stops here: no ENES row, no exam links and
        ' no remapping are written.
        If Not listaCursos.Any() Then Exit Sub
        ' This comma-separated text is spliced into every "in (...)" filter below. The check above
        ' guarantees it is never empty, which keeps "in ()" out of the SQL.
        Dim cursos = String.Join(", ", listaCursos.Select(Function(x) x.ToString))
        ' The batch is sent on Inovar and reaches Legacy tables by three-part names of the form
        ' bdL.dbo.Table.
        Dim bdL = SQL.GetBdName([Shared].BdItem.Legacy)
        ' A result of 0 is treated below as meaning discipline 1337 has no C_DisciplinaENES row
        ' yet.
        Dim pkDisciplina = Q([Shared].BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where fk_disciplina = 1337", SQL.EmptyParam).FirstCell(Of Integer)(0)
        ' Inserts happen only when no row is found, so rerunning the step does not add a second
        ' ENES row. The exam links are written only on this path, so an ENES row that already
        ' existed gets no links from this step.
        If pkDisciplina = 0 Then
            ' Creates the row with code N128 and group and type 0. The new key is then read back
            ' with the same select instead of being taken from the insert.
            X([Shared].BdItem.Inovar, "insert into C_DisciplinaENES (codigo, fk_disciplina, fk_grupoopcaodisciplinar, fk_tipodisciplina) values ('N128', 1337, 0, 0)  ", SQL.EmptyParam)
            pkDisciplina = Q([Shared].BdItem.Inovar, "select pk_disciplinaenes from C_DisciplinaENES where fk_disciplina = 1337", SQL.EmptyParam).FirstCell(Of Integer)(0)
            ' If the read-back still finds no row, no links are written, so no link is created for
            ' key 0.
            If pkDisciplina > 0 Then
                ' Three links to the same key, for exam codes 724, 326 and 824. pkDisciplina is an
                ' Integer, so only digits enter the SQL text.
                X([Shared].BdItem.Inovar, "insert into M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) values (" & pkDisciplina & ", 724) " &
                                        "insert into M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) values (" & pkDisciplina & ", 326) " &
                                        "insert into M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) values (" & pkDisciplina & ", 824) ", SQL.EmptyParam)

            End If
        End If
        ' Every update rewrites 216 as 1337. A_CategoriasDificuldades and C_MatrizCurricular
        ' filter on their own Fk_Curso. Tables tied to a class reach FK_Curso through turma,
        ' M_OfertaCurricular and C_MatrizCurricular. Enrolment tables go through M_Matricula
        ' first, and P_ProfessorCargaHoraria goes through M_OfertaTurno. C_ParametroSecundario is
        ' filtered only by anolectivo >= 2018, not by course. Its "--" SQL comment ends at the
        ' Environment.NewLine after it; without that newline, every statement after it would be
        ' commented out.
        Dim sql1 = "update A_CategoriasDificuldades set fk_disciplina = 1337 from A_CategoriasDificuldades where fk_disciplina = 216 and Fk_Curso in (" & cursos & ") " & Environment.NewLine &
       "update C_MatrizCurricular set fk_disciplina = 1337 from C_MatrizCurricular where fk_disciplina = 216 and Fk_Curso in (" & cursos & ") " & Environment.NewLine &
       "update C_ParametroSecundario set fk_disciplina = 1337 from C_ParametroSecundario where fk_disciplina = 216 and anolectivo >= 2018 -- Parametros por ano letivo " & Environment.NewLine &
       "update M_AlunoEmApoio set fk_disciplina = 1337 " &
                                                  "from M_AlunoEmApoio  s " &
                                                  "join M_Matricula m on FK_Matricula = PK_Matricula  " &
                                                  "join m_turma on m.fk_turma = pk_turma  " &
                                                  "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                  "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                  "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
                  "      " & Environment.NewLine &
       "update M_AlunosDisciplinaProfessor set fk_disciplina = 1337 " &
                                                 "from M_AlunosDisciplinaProfessor s " &
                                                 "join m_turma on s.fk_turma = pk_turma  " &
                                                 "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                 "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                 "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update M_MatriculaFaltaAulasApoio set fk_disciplina = 1337 " &
                                                  "from M_MatriculaFaltaAulasApoio s " &
                                                  "join M_Matricula m on FK_Matricula = PK_Matricula  " &
                                                  "join m_turma on m.fk_turma = pk_turma  " &
                                                  "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                  "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                  "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
       "      " & Environment.NewLine &
       "update M_MatriculaRegistoAvaliacao set fk_disciplina = 1337 " &
                                                 "from M_MatriculaRegistoAvaliacao s " &
                                                 "join M_Matricula m on FK_Matricula = PK_Matricula  " &
                                                 "join m_turma on m.fk_turma = pk_turma  " &
                                                 "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                 "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                 "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update P_NovosLimitesParaSumarios set fk_disciplina = 1337 " &
                                                  "from P_NovosLimitesParaSumarios s " &
                                                  "join m_turma on s.fk_turma = pk_turma  " &
                                                  "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                  "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                  "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update P_PrevistasDadasDisciplina set fk_disciplina = 1337 " &
                                                "from P_PrevistasDadasDisciplina  s " &
                                                "join m_turma on s.fk_turma = pk_turma  " &
                                                "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                                "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update P_ProfessorAgenda set fk_disciplina = 1337 " &
                                            "from P_ProfessorAgenda  s " &
                                            "join m_turma on s.fk_turma = pk_turma  " &
                                            "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                            "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                            "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update P_ProfessorAulasConjuntas set fk_disciplina = 1337 " &
                                               "from P_ProfessorAulasConjuntas  s " &
                                               "join m_turma on s.fk_turma = pk_turma  " &
                                               "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                               "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                               "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " &
        "      " & Environment.NewLine &
       "update P_ProfessorCargaHoraria set fk_disciplina = 1337 " &
                                                  "from P_ProfessorCargaHoraria " &
                                                  "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno  " &
                                                  "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular " &
                                                  "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                  "where P_ProfessorCargaHoraria.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_ProfessorSinteses set fk_disciplina = 1337 " &
                                              "from P_ProfessorSinteses s " &
                                              "join m_turma on s.fk_turma = pk_turma  " &
                                              "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                              "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                              "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_ProfessorSumario set fk_disciplina = 1337 " &
                                            "from P_ProfessorSumario s " &
                                            "join m_turma on s.fk_turma = pk_turma  " &
                                            "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                            "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                            "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_ProfessorTeste set fk_disciplina = 1337 " &
                                           "from P_ProfessorTeste s " &
                                           "join m_turma on s.fk_turma = pk_turma  " &
                                           "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                           "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                           "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_SumarioApagado set fk_disciplina = 1337 " &
                                            "from P_SumarioApagado s " &
                                            "join m_turma on s.fk_turma = pk_turma " &
                                            "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                            "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                            "where s.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_SumariosNaoIntegrados set FK_DisciplinaDoSumario = 1337 " &
                                            "from P_SumariosNaoIntegrados s " &
                                            "join m_turma on s.fk_turma = pk_turma " &
                                            "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                            "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                            "where s.FK_DisciplinaDoSumario = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update P_SumariosNaoIntegrados set FK_DisciplinaSubstituida = 1337 " &
                                            "from P_SumariosNaoIntegrados s " &
                                            "join m_turma on s.fk_turma = pk_turma " &
                                            "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                            "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                            "where s.FK_DisciplinaSubstituida = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update avaliacao set Disciplina = '1337' " &
                                             "from avaliacao s " &
                                             "join m_turma t on s.Turma = t.PK_Turma " &
                                             "join M_OfertaCurricular c on t.PK_Turma = c.FK_Turma " &
                                             "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                             "where (s.Disciplina = '216') and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
       "update avaliacao set Disciplina = '{""IdDisciplina"":1337,""IdGrupo"":0,""IdTipo"":4}' " &
                                             " from avaliacao s " &
                                             "join m_turma t on s.Turma = t.PK_Turma " &
                                             "join M_OfertaCurricular c on t.PK_Turma = c.FK_Turma " &
                                             "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                             "where (s.Disciplina = '{""IdDisciplina"":216,""IdGrupo"":0,""IdTipo"":4}') and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine

        ' The AvaliacaoDescritiva statements are appended only when VerificaExisteTabela finds the
        ' table (called with an empty second argument), so databases without that table still get
        ' a runnable batch.
        If VerificaExisteTabela("AvaliacaoDescritiva", "") Then
            ' As with avaliacao above, Disciplina is text holding either the bare id '216' or a
            ' JSON object with IdDisciplina 216, IdGrupo 0 and IdTipo 4. Both forms match only as
            ' exact strings, so JSON with other group or type values, or with different spacing,
            ' stays unchanged. Doubled quotes in the VB literal become single double-quote
            ' characters in the SQL.
            sql1 &= "update AvaliacaoDescritiva set Disciplina = '1337' " &
                                                 "from AvaliacaoDescritiva s " &
                                                 "join m_turma t on s.Turma = t.PK_Turma " &
                                                 "join M_OfertaCurricular c on t.PK_Turma = c.FK_Turma " &
                                                 "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                 "where (s.Disciplina = '216') and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update AvaliacaoDescritiva set Disciplina = '{""IdDisciplina"":1337,""IdGrupo"":0,""IdTipo"":4}' " &
                                                 " from AvaliacaoDescritiva s " &
                                                 "join m_turma t on s.Turma = t.PK_Turma " &
                                                 "join M_OfertaCurricular c on t.PK_Turma = c.FK_Turma " &
                                                 "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                                 "where (s.Disciplina = '{""IdDisciplina"":216,""IdGrupo"":0,""IdTipo"":4}') and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine
           
        End If
        ' Order matters here. A_FichaApoio moves to 1337 first, and the next two statements copy
        ' its discipline into A_SumarioApoioIndividual and legacy H_Horario while filtering on
        ' a.FK_Disciplina = 1337, so placing them earlier would match nothing. They join on
        ' support group and school year, computed as year(DATEADD(MONTH, -8, date)). A March date
        ' minus eight months is the previous July, so it falls in the prior year; a September date
        ' lands in January of the same year. So September to August share one AnoLectivo. COLLATE
        ' database_default lets the group text compare across the two databases. Rows with a null
        ' or empty group are skipped, and a later pass updates the remaining H_Horario rows by
        ' course.
        sql1 &= "update A_FichaApoio set Fk_Disciplina = 1337 " &
"from A_FichaApoio a " &
"join m_matricula m on a.FK_Aluno = m.FK_Aluno  " &
"join m_turma on m.fk_turma = pk_turma  " &
"join M_OfertaCurricular c on pk_turma = c.FK_Turma  " &
"join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
"where a.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
       "update A_SumarioApoioIndividual set FK_Disciplina = a.Fk_Disciplina " &
       "from A_SumarioApoioIndividual s " &
       "join A_FichaApoio a " &
       "on s.Grupo = a.Grupo and year(DATEADD(MONTH, -8, s.DataSumario)) = a.AnoLectivo  " &
       "where a.FK_Disciplina = 1337 and s.FK_Disciplina = 216 and ISNULL(s.Grupo, '') <> ''  -- IDENT " & Environment.NewLine &
       $"update {bdL}.dbo.H_Horario set FK_Disciplina = a.Fk_Disciplina " &
       $"from {bdL}.dbo.H_Horario h " &
       "join A_FichaApoio a " &
       "on h.GrupoApoio COLLATE database_default = a.Grupo COLLATE database_default and year(DATEADD(MONTH, -8, h.Dia)) = a.AnoLectivo  " &
       "where a.FK_Disciplina = 1337 and h.fk_disciplina = 216 and ISNULL(h.GrupoApoio, '') <> ''  " & Environment.NewLine &
           "update " & bdL & ".dbo.D_HabilitacoesSecundarioNotas set fk_disciplina = 1337 " &
                   "from " & bdL & ".dbo.D_HabilitacoesSecundarioNotas join " & bdL & ".dbo.D_habilitacoessecundario on FK_HabilitacoesSecundario = PK_HabilitacoesSecundario " &
                   "where fk_disciplina = 216 And CodigoInternoCurso = 638 " & Environment.NewLine &
           "update " & bdL & ".dbo.D_PlanificacaoConteudos set fk_disciplina = 1337 from " & bdL & ".dbo.D_PlanificacaoConteudos where fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
           "update " & bdL & ".dbo.D_SumarioPlanificacao set fk_disciplina = 1337 " &
                                       "from " & bdL & ".dbo.D_SumarioPlanificacao h " &
                                       "join m_turma on fk_turma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where h.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
           "update " & bdL & ".dbo.H_Horario set fk_disciplina = 1337 " &
                                       "from " & bdL & ".dbo.H_Horario h " &
                                       "join m_turma on fk_turma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where h.fk_disciplina = 216 and FK_Curso in (" & cursos & ") " & Environment.NewLine &
           "update " & bdL & ".dbo.D_AnosCriteriosAvaliacaoSemestres set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.D_AnosCriteriosAvaliacaoSemestres " &
                                       "where IDDisciplina = 216 and IDCurriculo in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.D_CriteriosAvalV2 set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.D_CriteriosAvalV2 " &
                                       "where IDDisciplina = 216 and IDCurriculo in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.D_CriteriosAvalV2Avaliacao set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.D_CriteriosAvalV2Avaliacao " &
                                       "join m_turma on IdTurma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where IDDisciplina = 216 and FK_Curso in (" & cursos & ") and AppItem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.DL54_AcomodacaoAluno set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.DL54_AcomodacaoAluno " &
                                       "join m_turma on IdTurma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where IDDisciplina = 216 and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.DL54_AcomodacaoAlunoLog set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.DL54_AcomodacaoAlunoLog " &
                                       "join m_turma on IdTurma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where IDDisciplina = 216 and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.DL54_FundamentacaoAlunoDisciplina set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.DL54_FundamentacaoAlunoDisciplina " &
                                       "join m_turma on IdTurma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where IDDisciplina = 216 and FK_Curso in (" & cursos & ") and AplicacaoOrigem = 2 " & Environment.NewLine &
           "update " & bdL & ".dbo.M_PedidoJustificaoFaltas_Falta set IDDisciplina = 1337 " &
                                       "from " & bdL & ".dbo.M_PedidoJustificaoFaltas_Falta join " & bdL & ".dbo.M_PedidoJustificaoFaltas p on idPedido = p.id " &
                                       "join m_turma on IdTurma = pk_turma " &
                                       "join M_OfertaCurricular c on pk_turma = c.FK_Turma " &
                                       "join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " &
                                       "where IDDisciplina = 216 and FK_Curso in (" & cursos & ") and Aplicacao = 2 "

        ' One call sends every statement, the bdL ones included. D_HabilitacoesSecundarioNotas is
        ' filtered by CodigoInternoCurso 638 directly rather than by the key list, and the
        ' criteria tables match the key list against IDCurriculo.
        Try
            ' The text ends without a trailing newline only after its final statement, so earlier
            ' appends always start on a fresh line.
            X([Shared].BdItem.Inovar, sql1, SQL.EmptyParam)
        Catch ex As Exception

            ' The new exception carries the original's ToString text, stack trace included, in its
            ' message, but it does not attach the original as InnerException. Callers therefore
            ' see only a plain Exception.
            Throw New Exception("Query com erro » " & ex.ToString)
        End Try

    End Sub

End Class

''' <summary>
''' Reverses the remapping of 2012446: every reference to 1337 returns to 216. It also renames one
''' discipline name text in the legacy grades table.
''' </summary>
Friend Class Regular_2012448
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Function Version() As String
        Return "2012.448"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 2, 23, 15, 30, 0)
        End Get
    End Property
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' No statement here filters by course, school year or class, so every row holding 1337 returns
    ''' to 216 whatever course it belongs to. Only the AplicacaoOrigem, AppItem and Aplicacao = 2
    ''' conditions from the forward step are kept.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Statements end with semicolons. A_SumarioApoioIndividual is reset by its own value here
        ' instead of through A_FichaApoio, so the group and school-year matching of the forward
        ' step is not needed.
        Dim query = "update A_CategoriasDificuldades set fk_disciplina = 216 from A_CategoriasDificuldades where fk_disciplina = 1337; " &
                  "update C_MatrizCurricular set fk_disciplina = 216 from C_MatrizCurricular where fk_disciplina = 1337; " &
                  "update C_ParametroSecundario set fk_disciplina = 216 from C_ParametroSecundario where fk_disciplina = 1337; " &
                  "update M_AlunoEmApoio set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update M_AlunosDisciplinaProfessor set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update M_MatriculaFaltaAulasApoio set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update M_MatriculaRegistoAvaliacao set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_NovosLimitesParaSumarios set fk_disciplina = 216 where fk_disciplina = 1337 ; " &
                  "update P_PrevistasDadasDisciplina set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_ProfessorAgenda set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_ProfessorAulasConjuntas set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_ProfessorCargaHoraria set fk_disciplina = 216 where fk_disciplina = 1337 ; " &
                  "update P_ProfessorSinteses set fk_disciplina = 216 where fk_disciplina = 1337 ; " &
                  "update P_ProfessorSumario set fk_disciplina = 216 where fk_disciplina = 1337 ; " &
                  "update P_ProfessorTeste set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_SumarioApagado set fk_disciplina = 216 where fk_disciplina = 1337; " &
                  "update P_SumariosNaoIntegrados set FK_DisciplinaDoSumario = 216 where FK_DisciplinaDoSumario = 1337; " &
                  "update P_SumariosNaoIntegrados set FK_DisciplinaSubstituida = 216 where FK_DisciplinaSubstituida = 1337; " &
                  "update avaliacao set Disciplina = '216' where Disciplina = '1337' and AplicacaoOrigem = 2; " &
                  "update avaliacao set Disciplina = '{""IdDisciplina"":216,""IdGrupo"":0,""IdTipo"":4}' where Disciplina = '{""IdDisciplina"":1337,""IdGrupo"":0,""IdTipo"":4}' and AplicacaoOrigem = 2; " &
                  "update A_FichaApoio set Fk_Disciplina = 216 where fk_disciplina = 1337; " &
                  "update A_SumarioApoioIndividual set FK_Disciplina = 216 where FK_Disciplina = 1337; "

        ' Each X in this method is a separate call, and none sits inside a Try. An exception stops
        ' the remaining calls and propagates as thrown, unlike the wrapped call in 2012446.
        X([Shared].BdItem.Inovar, query, SQL.EmptyParam)
        ' Checked with the Ident provider string and updated through the Legacy connection. The
        ' forward step had no statement for this table, so any 1337 value in it is reset as well.
        If VerificaExisteTabela("M_MatriculaComportamentoAluno", SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident) Then
            X([Shared].BdItem.Legacy, "update M_MatriculaComportamentoAluno set FK_Disciplina = 216 where FK_Disciplina = 1337; ", SQL.EmptyParam)
        End If
        ' Same existence check and the same two text forms as in 2012446, now mapped from 1337
        ' back to 216.
        If VerificaExisteTabela("AvaliacaoDescritiva", "") Then
            X([Shared].BdItem.Inovar, "update AvaliacaoDescritiva set Disciplina = '216' where Disciplina = '1337' and AplicacaoOrigem = 2; " &
                                    "update AvaliacaoDescritiva set Disciplina = '{""IdDisciplina"":216,""IdGrupo"":0,""IdTipo"":4}' where Disciplina = '{""IdDisciplina"":1337,""IdGrupo"":0,""IdTipo"":4}' and AplicacaoOrigem = 2;", SQL.EmptyParam)
        End If
        ' bdL prefixes each table name in the batch below, which is itself sent through the Legacy
        ' connection.
        Dim bdL = SQL.GetBdName([Shared].BdItem.Legacy)

        ' Besides the id resets, D_HabilitacoesSecundarioNotas gets its nomedisciplina renamed by
        ' exact text match, across all rows regardless of discipline id.
        ' M_PedidoJustificaoFaltas_Falta still joins its parent so the condition p.Aplicacao = 2
        ' applies.
        X([Shared].BdItem.Legacy,
          "update " & bdL & ".dbo.H_Horario set FK_Disciplina = 216 where FK_Disciplina = 1337; " &
          "update " & bdL & ".dbo.D_HabilitacoesSecundarioNotas set fk_disciplina = 216 where fk_disciplina = 1337; " &
          "update " & bdL & ".dbo.D_HabilitacoesSecundarioNotas set nomedisciplina = 'História da Cultura e das Artes' where nomedisciplina = 'História e Cultura das Artes'; " &
          "update " & bdL & ".dbo.D_PlanificacaoConteudos set fk_disciplina = 216 where fk_disciplina = 1337; " &
          "update " & bdL & ".dbo.D_SumarioPlanificacao set fk_disciplina = 216 where fk_disciplina = 1337; " &
          "update " & bdL & ".dbo.H_Horario set fk_disciplina = 216 where fk_disciplina = 1337; " &
          "update " & bdL & ".dbo.D_AnosCriteriosAvaliacaoSemestres set IDDisciplina = 216 where IDDisciplina = 1337 and AplicacaoOrigem = 2; " &
          "update " & bdL & ".dbo.D_CriteriosAvalV2 set IDDisciplina = 216 where IDDisciplina = 1337 and AplicacaoOrigem = 2; " &
          "update " & bdL & ".dbo.D_CriteriosAvalV2Avaliacao set IDDisciplina = 216 where IDDisciplina = 1337 and AppItem = 2; " &
          "update " & bdL & ".dbo.DL54_AcomodacaoAluno set IDDisciplina = 216 where IDDisciplina = 1337 and AplicacaoOrigem = 2; " &
          "update " & bdL & ".dbo.DL54_AcomodacaoAlunoLog set IDDisciplina = 216 where IDDisciplina = 1337 and AplicacaoOrigem = 2; " &
          "update " & bdL & ".dbo.DL54_FundamentacaoAlunoDisciplina set IDDisciplina = 216 where IDDisciplina = 1337 and AplicacaoOrigem = 2; " &
          "update " & bdL & ".dbo.M_PedidoJustificaoFaltas_Falta set IDDisciplina = 216 from " & bdL & ".dbo.M_PedidoJustificaoFaltas_Falta join " & bdL & ".dbo.M_PedidoJustificaoFaltas p on idPedido = p.id where IDDisciplina = 1337 and p.Aplicacao = 2;", SQL.EmptyParam
          )


    End Sub

End Class

End Namespace
