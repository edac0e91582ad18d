' Applies a series of dated schema and data upgrades to one database, with one private Boolean
' function per version step, all inside one partial class. Each step calls the class's shared
' helpers to create disciplines, curricula, tables or columns, or to drop columns. Some steps also
' run raw SQL through ExecuteSQL and GetDataSet against the Basico provider. Every step wraps its
' work in a single Try: any exception is logged through EscreveLogErro with a code unique to that
' step and the exception message, and the step returns False; otherwise it returns True. Some
' steps depend on earlier ones. For example, the 2011.04.04 remapping updates P_SumarioApagado,
' which the 2011.03.22 step creates.
Imports InovarMais.Core.Extensions.Data

Imports SubSonic

Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualizacão à versão 2011.02.28.09.30"
    ''' <summary>
    ''' Criação de novas disciplinas e respetivos curriculos alternativos
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Actualiza_2011_02_28_09_30_00() As Boolean
        ' Disciplines 180 to 183 are created first because positions 12 to 15 of every curriculum
        ' matrix below reference them.
        Try
            CriaNovasDisciplinas(180, "Trabalhos Simples em Madeira", "T.S.M.", "TSM", 1)
            CriaNovasDisciplinas(181, "Técnicas Simples de Carpintaria", "T.S.C.", "TSC", 1)
            CriaNovasDisciplinas(182, "Portas e Janelas com Aro e Assentamentos", "P.J.A.A.", "PJAA", 1)
            CriaNovasDisciplinas(183, "Revestimentos", "R.", "R", 1)

            ' Each curriculum call is followed by exactly 16 matrix rows for the same curriculum
            ' id, numbered 1 to 16. Across the four blocks (148 to 151) the curriculum calls share
            ' all arguments except the id and the fifth argument (14 to 17).
            CriaCurriculosCEFAntesVersao2010104("Carpintaria", "Carpinteiro/a de Limpos", 18, 148, 14, 543302, 0)
            ' In every block, rows 2 to 5 are the only rows whose sixth argument is 21; all other
            ' rows pass 0.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 12, 180, "Tecnológica", "Tecnologias Específicas", 0, 290)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 13, 181, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 14, 182, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 15, 183, "Tecnológica", "Tecnologias Específicas", 0, 100)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(148, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' Rows 12 to 16 are identical to those of curriculum 148; only the last values of some
            ' of rows 1 to 11 change.
            CriaCurriculosCEFAntesVersao2010104("Carpintaria", "Carpinteiro/a de Limpos", 18, 149, 15, 543302, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 12, 180, "Tecnológica", "Tecnologias Específicas", 0, 290)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 13, 181, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 14, 182, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 15, 183, "Tecnológica", "Tecnologias Específicas", 0, 100)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(149, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            ' From this block on, row 11 uses discipline 32 instead of 66, so curricula 150 and
            ' 151 differ from 148 and 149 in that slot.
            CriaCurriculosCEFAntesVersao2010104("Carpintaria", "Carpinteiro/a de Limpos", 18, 150, 16, 543302, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 12, 180, "Tecnológica", "Tecnologias Específicas", 0, 290)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 13, 181, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 14, 182, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 15, 183, "Tecnológica", "Tecnologias Específicas", 0, 100)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(150, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            CriaCurriculosCEFAntesVersao2010104("Carpintaria", "Carpinteiro/a de Limpos", 18, 151, 17, 543302, 0)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 11, 32, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 12, 180, "Tecnológica", "Tecnologias Específicas", 0, 290)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 13, 181, "Tecnológica", "Tecnologias Específicas", 0, 250)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 14, 182, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 15, 183, "Tecnológica", "Tecnologias Específicas", 0, 100)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(151, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)
        Catch ex As Exception
            ' The catch only logs and reports failure; it does not reverse creations that already
            ' ran inside the Try. Each step passes its own code so the log entry identifies which
            ' step failed.
            EscreveLogErro("2010.067", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.03.07.12.20"
    ''' <summary>
    ''' Adicionar o campo FK_TempoLectivo à tabela M_MatriculaComportamentoAluno (ver issue 1567)
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Actualiza_2011_03_07_12_20_00() As Boolean
        Try
            CriaCampo("FK_TempoLectivo", "M_MatriculaComportamentoAluno", "INT")
        Catch ex As Exception
            EscreveLogErro("2010.068", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.03.16.15.10"
    ''' <summary>
    ''' Adicionar o campo FK_Gestor à tabela M_Turma (ver issue 1703)
    ''' Está semana constatámos que existe um problema no 5º ano do preparatório em que o professor responsável de estudo também é o gestor da turma. Isto vai obrigar que se afecte o PK_Gestor seja afecto o director de turma e não o professor responsável de estudo para assinar os documentos.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Actualiza_2011_03_16_15_10_00() As Boolean
        Try
            ' The column is added before the data fixes below, so if CriaCampo throws, neither the
            ' update nor the delete runs.
            CriaCampo("FK_Gestor", "M_Turma", "INT")
            'Prenchimento da tabela C_DistribuicaoCurricular de acordo com a F_Perfil (ver issue 1673)
            Dim sql As String = "UPDATE C_DistribuicaoCurricular SET FK_Ano = 31, ModifiedOn = GETDATE()" & _
                " FROM C_DistribuicaoCurricular" & _
                " INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular" & _
                " INNER JOIN C_Curso ON FK_Curso = PK_Curso WHERE FK_NivelEnsino = 13 AND FK_Ano = 10"
            ' The UPDATE must run before the DELETE because it moves level-13 rows from year 10 to
            ' year 31 so they survive. For example, a level-13 row with FK_Ano 10 becomes 31 and
            ' is kept, while one with FK_Ano 11 is removed by the next statement.
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
            ' Removes every distribution row of a level-13 course whose year is not 31, keeping
            ' only the rows just moved plus any already at 31. The joins link each row to its
            ' matrix and course so the level filter can apply.
            sql = "DELETE C_DistribuicaoCurricular" & _
                " FROM C_DistribuicaoCurricular" & _
                " INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular" & _
                " INNER JOIN C_Curso ON FK_Curso = PK_Curso" & _
                " WHERE FK_Ano <> 31 AND FK_NivelEnsino = 13"
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
        Catch ex As Exception
            EscreveLogErro("2010.069", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.03.22.16.30"
    ''' <summary>
    ''' Criação da tabela para registo dos sumários apagados (ver issue 1669)
    ''' Criação da tabela com o LOG do sistema (ver issue 1909)
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Actualiza_2011_03_22_16_30_00() As Boolean
        Try
            ' P_SumarioApagado, created here, is updated later by the 2011.04.04 discipline
            ' remapping, so this step has to come first.
            CriaTabela("P_SumarioApagado")
            CriaTabela("D_Log")
        Catch ex As Exception
            EscreveLogErro("2010.070", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.03.30.18.50"
    ''' <summary>
    ''' Retirar a contagem dos miniregistos
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Actualiza_2011_03_30_18_50_00() As Boolean
        Try
            ' No value of this column is copied anywhere in this step before it is dropped.
            EliminaCampo("TotalFaltasPorAnoLectivo", "D_Configuracao")
        Catch ex As Exception
            EscreveLogErro("2010.072", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.04.04.17.00"
    Private Function Actualiza_2011_04_04_17_00_00() As Boolean
        Try
            ' Marks as official every discipline below 20000 that is still flagged 0; rows at
            ' 20000 or above keep their flag.
            Dim sql As String = "UPDATE C_Disciplina" & _
                " SET Oficial = 1, ModifiedOn = GETDATE(), ModifiedBy = 'INOVAR-TRUNCATURA'" & _
                " WHERE Oficial = 0 AND PK_Disciplina < 20000"
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)


            ' Template reused for each table, with {0} as the table name. Each statement ends in a
            ' semicolon so several can be joined into one batch; for C_MatrizCurricular it yields
            ' "UPDATE C_MatrizCurricular SET FK_Disciplina = 39 WHERE FK_Disciplina = 59; ".
            Dim sqlTabela As String = "UPDATE {0} SET FK_Disciplina = 39 WHERE FK_Disciplina = 59; "

            sql = String.Format(sqlTabela, "C_MatrizCurricular") & _
                  String.Format(sqlTabela, "M_AlunoEmApoio") & _
                  String.Format(sqlTabela, "P_ProfessorCargaHoraria") & _
                  String.Format(sqlTabela, "D_RegistoExames2_3Ciclo")

            ' M_AdicaoCurriculoAluno and M_MatriculaFalta are added only when they have an
            ' FK_Disciplina column, since an UPDATE naming a missing column would fail the whole
            ' batch.
            If VerificaExisteCampoTabela("M_AdicaoCurriculoAluno", "FK_Disciplina") Then
                sql &= String.Format(sqlTabela, "M_AdicaoCurriculoAluno")
            End If
            ' The remapping is sent as several ExecuteSQL batches; an exception in one stops the
            ' step, and later batches are not attempted.
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)


            sql = String.Format(sqlTabela, "M_MatriculaRegistoAvaliacao") & _
                  String.Format(sqlTabela, "M_MatriculaFaltaAulasApoio") & _
                  String.Format(sqlTabela, "M_SumarioFaltaApoio") & _
                  String.Format(sqlTabela, "M_MatriculaComportamentoAluno")

            If VerificaExisteCampoTabela("M_MatriculaFalta", "FK_Disciplina") Then
                sql &= String.Format(sqlTabela, "M_MatriculaFalta")
            End If
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)


            sql = String.Format(sqlTabela, "P_ProfessorAulasConjuntas") & _
                  String.Format(sqlTabela, "P_SumarioApoio") & _
                  String.Format(sqlTabela, "P_ProfessorSumario") & _
                  String.Format(sqlTabela, "P_ProfessorSinteses") & _
                  String.Format(sqlTabela, "P_SumarioApagado") & _
                  String.Format(sqlTabela, "P_ProfessorAgenda")
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

            ' These columns hold discipline ids under other names, so the template cannot cover
            ' them and each gets an explicit statement.
            sql = "UPDATE P_SumariosNaoIntegrados SET FK_DisciplinaDoSumario = 39 WHERE FK_DisciplinaDoSumario = 59; " & _
                  "UPDATE P_SumariosNaoIntegrados SET FK_DisciplinaSubstituida = 39 WHERE FK_DisciplinaSubstituida = 59; " & _
                  "UPDATE P_SumarioApagado SET FK_DisciplinaQueFoiSubstituida = 39 WHERE FK_DisciplinaQueFoiSubstituida = 59; " & _
                  "UPDATE P_ProfessorSumario SET FK_DisciplinaQueFoiSubstituida = 39 WHERE FK_DisciplinaQueFoiSubstituida = 59"
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

            ' This runs last: discipline 59 is removed only after every reference above has been
            ' moved to 39. Deleting it earlier would leave rows pointing at a discipline that no
            ' longer exists.
            sql = "DELETE FROM C_Disciplina WHERE PK_Disciplina = 59"
            ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)

        Catch ex As Exception
            EscreveLogErro("2010.073", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualizacão à versão 2011.04.18.11.22"
    Private Function Actualiza_2011_04_18_11_22_00() As Boolean
        Try

            ' Tables are created in listed order; an exception in any of them skips the remaining
            ' creations, the new columns and the duplicate cleanup.
            CriaTabela("M_LinhaMatriculaNotasIntercalares")
            CriaTabela("P_PrevistasDadasPrePriCicloIntercalares")
            CriaTabela("P_PrevistasDadasSegTerCicloIntercalares")
            CriaTabela("M_EquipaPedagogicaSintesesIntercalares")

            CriaTabela("P_DatasBloqueamentoPropostasAvaliacaoIntercalar")

            CriaTabela("P_ProfessorSintesesDominiosAvaliacaoIntercalar")
            CriaTabela("P_ProfessorSintesesAvaliacaoIntercalar")

            CriaCampo("FK_Avaliacao1PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")
            CriaCampo("FK_Avaliacao2PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")
            CriaCampo("FK_Avaliacao3PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")

            CriaCampo("FK_Alinea1PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")
            CriaCampo("FK_Alinea2PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")
            CriaCampo("FK_Alinea3PeriodoIntercalar", "M_AdicaoCurriculoAluno", "INT")

            ' The two columns are dropped before the duplicate query below, which groups only by
            ' FK_Matricula and Periodo.
            EliminaCampo("FK_Aluno", "M_EquipaPedagogicaSinteses")
            EliminaCampo("FK_Turma", "M_EquipaPedagogicaSinteses")

            ' Selects rows whose matricula has some duplicated period and whose period is
            ' duplicated for some matricula. This can also pull in single rows: if matricula 7 is
            ' duplicated in period 1 and matricula 8 in period 2, matricula 7's lone period-2 row
            ' comes back too, and the loop skips it. Within each pair the newest rows come first.
            Dim sql As String = "SELECT * FROM M_EquipaPedagogicaSinteses WHERE FK_Matricula IN " & _
                                "( SELECT FK_Matricula FROM M_EquipaPedagogicaSinteses " & _
                                "GROUP BY FK_Matricula, Periodo HAVING COUNT(*) > 1) " & _
                                "AND Periodo IN " & _
                                "( SELECT Periodo FROM M_EquipaPedagogicaSinteses " & _
                                "GROUP BY FK_Matricula, Periodo HAVING COUNT(*) > 1) " & _
                                "ORDER BY FK_Matricula, Periodo, Createdon DESC"
            Dim dtDados As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sql).Tables(0)

            ' Defaults to 1 when nothing is duplicated, in which case there are no matriculas to
            ' loop over. Only periods from 1 up to the highest one found are visited.
            Dim numeroPeriodos As Integer = 1
            If dtDados.Rows.Count > 0 Then
                numeroPeriodos = dtDados.Distinct(Of Integer)("Periodo").Max
            End If

            ' Deletes for each matricula and period pair are collected into one
            ' semicolon-separated batch and sent in a single ExecuteSQL call.
            Dim sqlDelete As String = "DELETE FROM M_EquipaPedagogicaSinteses WHERE PK_EquipaPedagogicaSinteses = {0}; "
            For Each aluno In (dtDados.Distinct(Of Integer)("FK_Matricula"))
                For i As Integer = 1 To numeroPeriodos
                    ' Relies on Select returning the rows in the query's CreatedOn descending
                    ' order, so index 0 is the newest row of the pair.
                    Dim dados() As DataRow = dtDados.Select("FK_Matricula = " & aluno & " AND Periodo = " & i)
                    If dados.Length < 2 Then
                        Continue For
                    Else

                        'Se só tiver um com apreciação global diferente de nulo então apaga os outros
                        Dim dataRows As IEnumerable(Of DataRow) = From x As DataRow In dados Where x("ApreciacaoGlobal").ToString() = ""

                        ' Clears sql, which holds the SELECT text on the first pass and the
                        ' previous batch afterwards. dataRows is a lazy query over dados that
                        ' treats both empty and DBNull ApreciacaoGlobal values as empty.
                        sql = ""
                        ' When every row of the pair is empty, the newest is kept. Counting down
                        ' from the last index to 1 deletes every older row: with rows A, B, C
                        ' (newest first), C and then B are deleted and A stays. Counting down also
                        ' means each re-evaluation of the lazy dataRows reaches only rows not yet
                        ' removed.
                        If dataRows.Count = dados.Length Then
                            'Não ficam nenhumas com apreciação global vazia e já estão ordenadas por data de criação

                            For x As Integer = dataRows.Count - 1 To 1 Step -1
                                sql &= String.Format(sqlDelete, dataRows(x)("PK_EquipaPedagogicaSinteses"))
                                ' Removing the row from dtDados keeps later Select calls on this
                                ' table in step with what was deleted in the database.
                                dtDados.Rows.Remove(dataRows(x))
                            Next
                            dtDados.AcceptChanges()

                            If sql <> "" Then
                                ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
                            End If
                        Else
                            'Fica pelo menos uma com a apreciação global preenchida

                            For Each dr As DataRow In dataRows
                                ' Every empty row of the pair is deleted here; the filled rows are
                                ' thinned out next.
                                sql &= String.Format(sqlDelete, dr("PK_EquipaPedagogicaSinteses"))
                                dtDados.Rows.Remove(dr)
                            Next
                            dtDados.AcceptChanges()

                            If sql <> "" Then
                                ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
                            End If

                            sql = ""

                            'Depois apagar as restantes do conjunto que fica (excepto a mais recente)
                            dados = dtDados.Select("FK_Matricula = " & aluno & " AND Periodo = " & i)
                            ' Re-reads the pair from dtDados after the removals, and a single
                            ' remaining filled row means nothing more is deleted. For example,
                            ' with A empty and newest and B and C filled, A is deleted above, C
                            ' below, and B stays.
                            If dados.Length < 2 Then
                                Continue For
                            End If

                            ' Starts at 1 so index 0, the newest filled row, is kept.
                            For x As Integer = 1 To dados.Length - 1
                                sql &= String.Format(sqlDelete, dados(x)("PK_EquipaPedagogicaSinteses"))
                                dtDados.Rows.Remove(dados(x))
                            Next
                            dtDados.AcceptChanges()
                            If sql <> "" Then
                                ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
                            End If
                        End If

                    End If
                Next
            Next


            dtDados.Dispose()


        Catch ex As Exception
            ' Any failure in table creation, column changes or the duplicate cleanup lands here;
            ' deletes already sent in earlier batches are not reversed by this block.
            EscreveLogErro("2010.075", ex.Message)
            Return False
        End Try
        Return True

    End Function
#End Region

#Region "Actualizacão à versão 2011.04.21.18.00"
    Private Function Actualiza_2011_04_21_18_00_00() As Boolean
        Try

            ' A single table creation; a failure returns False under this step's own log code.
            CriaTabela("P_CalendarioReunioes")

        Catch ex As Exception
            EscreveLogErro("2010.076", ex.Message)
            Return False
        End Try
        Return True

    End Function
#End Region

#Region "Actualizacão à versão 2011.05.03.11.40"
    Private Function Actualiza_2011_05_03_11_40_00() As Boolean
        Try

            ' Creates the eleven tables in listed order, A_ tables before E_ tables; the first
            ' exception stops the rest of the list from being created.
            CriaTabela("A_CategoriasDificuldades")
            CriaTabela("A_Dificuldades")
            CriaTabela("A_DificuldadesRelatorio")
            CriaTabela("A_EpocasLectivas")
            CriaTabela("A_FichaApoio")
            CriaTabela("A_LinhasApoio")
            CriaTabela("A_RelatoriosApoios")
            CriaTabela("E_ProcessoNEE")
            CriaTabela("E_FactoresNEE")
            CriaTabela("E_LinhasProcessoNEE")
            CriaTabela("E_RelatoriosNEE")

        Catch ex As Exception
            EscreveLogErro("2010.077", ex.Message)
            Return False
        End Try
        Return True

    End Function
#End Region

End Class
End Namespace
