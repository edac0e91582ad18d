' Two database update steps of ActualizacaoService, each a fixed sequence of helper calls. The
' first adds a column and four disciplines, then builds four curricula with sixteen matrix rows
' each, logging and returning False on any error. The second sets null enrolment states, removes
' some official courses and converts configuration and behaviour columns. When
' P_ProfessorSintesesPreEscolar exists, it also copies that table's data into new lesson tables,
' into M_LinhaMatriculaNotas and into the evaluation tables, then renames it with a _BAK suffix.
' The larger conversions are guarded by checks on columns, types or tables, so a repeated run
' skips them. Order matters throughout, because each copy reads a column or table that a later
' step drops or renames.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports System.Net.Mail
Imports InovarMais.Interfaces
Imports System.ComponentModel.DataAnnotations
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "GALMELIO 5.0.A3..MARÇO 2011"

    ''' <summary>
    ''' Adds the ExportarParaMISI column, registers disciplines 176 to 179, then creates curricula
    ''' 144 to 147, each with matrix positions 1 to 16. Each matrix call takes its curriculum id
    ''' first and its position second. The third argument reuses ids such as 176 to 179, so those
    ''' disciplines are created before any matrix row names them. Returns True only when no call
    ''' throws.
    ''' </summary>
    Private Function Actualiza_2011_02_01_19_40_00() As Boolean
        Try

            'ADICIONAR CAMPO "EXPORTAR_PARA_MISI" À TABELA "D_DISCIPLINATURMAMISI"
            CriaCampo("ExportarParaMISI", "D_DisciplinaTurmaMISI", "BIT")

            'ADICIONA NOVAS DISCIPLINAS MISI
            CriaNovasDisciplinas(176, "Fotografia - Princípios Teórico-Práticos", "F.P.T.P.", "FPTP", 1)
            CriaNovasDisciplinas(177, "Técnicas Fotográficas - Revelação e Impressão", "T.F.R.I.", "TFRI", 1)
            CriaNovasDisciplinas(178, "Técnicas Fotográficas - Fotografia Digital e de Estúdio", "T.F.F.D.E.", "TFFDE", 1)
            CriaNovasDisciplinas(179, "Produção e Exposição de Fotografias", "P.E.F.", "PEF", 1)

            '####################################################################################
            '1º PERÍODO (BARRAG) - M: Fot
            CriaCurriculosCEFAntesVersao2010104("Fotografia", "Operador/a de Fotografia", 1, 144, 14, 213303, 0)

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 288)
            ' Positions 2 to 5 are the only rows in each block whose sixth argument is 21 rather
            ' than 0. Their last value is 96 here, 45 in block 145, 192 in block 146 and 45 in
            ' block 147.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)

            'HISTORIA
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)

            'EMRC
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            ' Positions 10 and 11 use the Cientifica area and position 16 the Prática area with
            ' 210. Positions 12 to 15 take the new disciplines 176 to 179 with the same last
            ' values (235, 240, 170, 200) in all four blocks.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 190)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 98)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 12, 176, "Tecnológica", "Tecnologias Específicas", 0, 235)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 13, 177, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 14, 178, "Tecnológica", "Tecnologias Específicas", 0, 170)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 15, 179, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(144, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            '####################################################################################
            '2º PERÍODO (BARRAG) - M: Fot
            CriaCurriculosCEFAntesVersao2010104("Fotografia", "Operador/a de Fotografia", 1, 145, 15, 213303, 0)

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 90)
            ' Block 145 repeats the layout of block 144 but has smaller last values at most
            ' positions, for example 90 instead of 288 at position 1.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)

            'HISTORIA
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 90)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)

            'EMRC
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 11, 66, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 12, 176, "Tecnológica", "Tecnologias Específicas", 0, 235)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 13, 177, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 14, 178, "Tecnológica", "Tecnologias Específicas", 0, 170)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 15, 179, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(145, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            '####################################################################################
            '3º PERÍODO (BARRAG) - M: Fot
            CriaCurriculosCEFAntesVersao2010104("Fotografia", "Operador/a de Fotografia", 1, 146, 16, 213303, 0)

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96)

            'HISTORIA
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)

            'EMRC
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 96)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 210)
            ' Blocks 146 and 147 use 67 at position 11, where blocks 144 and 145 use 66. The rest
            ' of the third-argument column is the same in all four blocks.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 123)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 12, 176, "Tecnológica", "Tecnologias Específicas", 0, 235)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 13, 177, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 14, 178, "Tecnológica", "Tecnologias Específicas", 0, 170)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 15, 179, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(146, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)

            '####################################################################################
            '4º PERÍODO (BARRAG) - M: Fot
            CriaCurriculosCEFAntesVersao2010104("Fotografia", "Operador/a de Fotografia", 1, 147, 17, 213303, 0)

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 45)
            ' Block 147 gives 21, 21, 30, 30, 45 and 21 as last values at positions 6 to 11.
            ' Positions 12 to 16 keep the values shared by every block.
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 21)

            'HISTORIA
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30)

            'EMRC
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 30)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 45)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 11, 67, "Cientifica", "Ciências Aplicadas", 0, 21)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 12, 176, "Tecnológica", "Tecnologias Específicas", 0, 235)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 13, 177, "Tecnológica", "Tecnologias Específicas", 0, 240)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 14, 178, "Tecnológica", "Tecnologias Específicas", 0, 170)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 15, 179, "Tecnológica", "Tecnologias Específicas", 0, 200)
            CriaMatrizEDistribuicaoCurricularAntesVersao2010104(147, 16, 78, "Prática", "Estágio em Contexto de Trabalho", 0, 210)


        Catch ex As Exception
            ' An exception from any helper stops the remaining calls, writes ex.Message to the
            ' error log under the fixed code shown and returns False. Nothing in this method
            ' reverts the calls that already completed.
            EscreveLogErro("2010.065", ex.Message) 'ACTUALIZAÇÃO BASE DE DADOS
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs its conversions in a fixed order with no error handler, so a failing statement reaches
    ''' the caller and leaves earlier statements applied. Every ExecuteSQL call uses the Basico
    ''' connection; only the year read near the end goes to Ident. The heavier statements pass 6000
    ''' as the third argument where the simple ones pass 0.
    ''' </summary>
    Private Sub Actualiza_2011_02_02_09_00_00()
        Dim query As String

        'LIGAÇÃO A BASE DE DADOS BASICO
        '-------------------------------------------------------------------------------

        'CORRIGIR ESTADOS NAS MATRICULAS COM SITUACAO MATRICULA = MATRICULADO E SITUACAO = NULL
        query = "UPDATE M_LinhaMatricula SET FK_SituacaoMatricula = 1 WHERE FK_SituacaoMatricula IS NULL; " &
            "UPDATE M_Matricula SET FK_SituacaoDaMatricula = 1 WHERE FK_SituacaoDaMatricula IS NULL"
        ' Both updates are sent as one batch separated by a semicolon. Only NULL states match, so
        ' rows already set keep their value and a second run changes nothing.
        ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

        'APAGAR CURSOS E NÍVEIS DE ENSINO ANTIGOS
        query = "DELETE FROM C_Curso WHERE DecretoLei = 'Decreto Lei Nº 286/89' AND CursoOficial = 1"
        ' Only courses that are official and carry exactly this DecretoLei text are removed; all
        ' other courses stay.
        ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

        'CAMPO DE CONFIGURACAO DAS PROPOSTAS DE AVALIACAO (PROVIDO A BASE DE DADOS SECUNDARIO)
        CriaCampo("UsaPropostasAvaliacao", "D_Configuracao", "BIT")

        'CONVERTER VALOR DO CAMPO MARCACAO DIARIA DE SUMARIO PARA NUM. MAXIMO DE DIAS PARA MARCAR UM SUMARIO
        If VerificaExisteCampoTabela("D_Configuracao", "MarcacaoSumariosDiaria") Then
            ' Only rows whose old flag is 1 are mapped, and they get a maximum of 1 day. Rows with
            ' the flag at 0 keep whatever NumeroMaximoDiasParaFazerSumario already holds.
            query = "UPDATE D_Configuracao SET NumeroMaximoDiasParaFazerSumario = 1 WHERE MarcacaoSumariosDiaria = 1"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            ' The column is dropped only after the copy. The existence check above then makes
            ' later runs skip this block.
            EliminaCampo("MarcacaoSumariosDiaria", "D_Configuracao")
        End If

        'ALTERAR CAMPO COMPORTAMENTO DA TABELA DE COMPORTAMESTOS DOS ALUNOS
        If DaTipoColuna("M_MatriculaComportamentoAluno", "Comportamento") <> "VARCHAR(8000)" Then
            ' The type is changed by copying into a temporary column, dropping the original and
            ' renaming the copy. Once the column reports VARCHAR(8000), the check above skips all
            ' four steps.
            CriaCampo("Comportamento_Temp", "M_MatriculaComportamentoAluno", "VARCHAR(8000)")
            ' Every row is copied and stamped with ModifiedOn. This copy has to come before the
            ' drop below, or the behaviour text would be lost.
            query = "UPDATE M_MatriculaComportamentoAluno SET Comportamento_Temp = Comportamento, ModifiedOn = GETDATE()"
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)

            EliminaCampo("Comportamento", "M_MatriculaComportamentoAluno")
            ' The converted column gets the original name back, so the table ends with the same
            ' column name it started with.
            AlteraNomeCampoNaTabela("M_MatriculaComportamentoAluno", "Comportamento_Temp", "Comportamento")
        End If


        'Salvaguarda de informação quem a tabela P_ProfessorSintesesPreEscolar que será truncada
        If VerificaExisteTabela("P_ProfessorSintesesPreEscolar", "") Then
            'CRIAR TABELA SECUNDARIA QUE ARMAZENA AULAS PREVISTAS E DADAS DO PR1 A BASE DE DADOS BASICO
            CriaTabela("P_PrevistasDadasPrePriCiclo")
            ' This block runs only while P_ProfessorSintesesPreEscolar exists, and its last step
            ' renames that table to P_ProfessorSintesesPreEscolar_BAK, so a completed run is not
            ' repeated. Every copy below reads the table before that rename.
            CriaTabela("P_PrevistasDadasSegTerCiclo")

            'ARMAZENAR AULAS PREVISTAS E DADAS REGISTADAS NO PRE-PRIMARIO NA BASE DE DADOS BASICO
            query = "INSERT INTO P_PrevistasDadasPrePriCiclo " &
                    "(FK_Matricula, Periodo, AulasPrevistas, AulasDadas, CreatedOn, CreatedBy) " &
                    "SELECT FK_Matricula, Periodo, AulasPrevistas, AulasDadas, GETDATE(), 'GALMELIO-TRUNCATURA' " &
                    "FROM M_Matricula INNER JOIN M_Turma ON M_Matricula.FK_Turma = PK_Turma " &
                    "INNER JOIN P_ProfessorSintesesPreEscolar ON PK_Matricula = FK_Matricula AND P_ProfessorSintesesPreEscolar.FK_Turma = M_Matricula.FK_Turma " &
                    "WHERE FK_Ano < 9 AND AulasPrevistas = (SELECT MAX(AulasPrevistas) FROM " & _
                    " P_ProfessorSintesesPreEscolar WHERE FK_Matricula = PK_Matricula AND FK_Turma = M_Matricula.FK_Turma " & _
                    "AND FK_Disciplina > 0) " &
                    "AND PK_ProfessorSintesePreEscolar = (SELECT MAX(PK_ProfessorSintesePreEscolar) FROM " & _
                    " P_ProfessorSintesesPreEscolar WHERE " & _
                    " FK_Matricula = PK_Matricula AND FK_Turma = M_Matricula.FK_Turma " & _
                    "AND FK_Disciplina > 0 " & _
                    "AND AulasPrevistas = (SELECT MAX(AulasPrevistas) FROM " & _
                    " P_ProfessorSintesesPreEscolar WHERE FK_Matricula = PK_Matricula AND FK_Turma = M_Matricula.FK_Turma " & _
                    "AND FK_Disciplina > 0)" & _
                    ") " &
                    "AND FK_SituacaoDaMatricula = 1 " &
                    "GROUP BY FK_Matricula, Periodo, AulasDadas, AulasPrevistas"
            ' Copies planned and given lessons for years below 9 into P_PrevistasDadasPrePriCiclo,
            ' for active enrolments only. The subqueries ignore Periodo, so for each enrolment and
            ' class they keep one row: the one with the highest AulasPrevistas among rows with
            ' FK_Disciplina > 0, with the highest PK breaking ties. With rows PK 10 (30), PK 11
            ' (40) and PK 12 (40), only PK 12 is kept, together with its own Periodo.
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 6000)

            query = "INSERT INTO P_PrevistasDadasSegTerCiclo " &
                    "(FK_LinhaMatricula, Periodo, AulasPrevistas, AulasDadas, CreatedOn, CreatedBy) " &
                    "SELECT PK_LinhaMatricula, Periodo, AulasPrevistas, AulasDadas, GETDATE(), 'GALMELIO-TRUNCATURA' " &
                    "FROM M_Matricula INNER JOIN M_Turma ON M_Matricula.FK_Turma = PK_Turma " &
                    "INNER JOIN P_ProfessorSintesesPreEscolar ON PK_Matricula = P_ProfessorSintesesPreEscolar.FK_Matricula AND P_ProfessorSintesesPreEscolar.FK_Turma = M_Matricula.FK_Turma " &
                    "INNER JOIN M_LinhaMatricula ON PK_Matricula = M_LinhaMatricula.FK_Matricula " &
                    "INNER JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " &
                    "INNER JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular " &
                    "INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular " &
                    "AND C_MatrizCurricular.FK_Disciplina = P_ProfessorSintesesPreEscolar.FK_Disciplina " &
                    "WHERE FK_Ano > 8 " &
                    "AND PK_ProfessorSintesePreEscolar = (SELECT TOP 1 PK_ProfessorSintesePreEscolar FROM P_ProfessorSintesesPreEscolar WHERE FK_Matricula = M_LinhaMatricula.FK_Matricula " &
                    "AND FK_Disciplina = C_MatrizCurricular.FK_Disciplina AND FK_Turma = M_Matricula.FK_Turma ORDER BY PK_ProfessorSintesePreEscolar DESC) " &
                    "AND FK_SituacaoMatricula = 1 " &
                    "AND FK_SituacaoDaMatricula = 1 " &
                    "GROUP BY AulasPrevistas, AulasDadas, Periodo, PK_LinhaMatricula"
            ' For years above 8 the data is stored per curriculum line. Each active line is
            ' matched to synthesis rows of its own discipline, and TOP 1 ordered by PK descending
            ' keeps only the newest, again regardless of Periodo. With the FK_Ano < 9 filter
            ' above, each integer year goes to exactly one of the two tables.
            ExecuteSQL(SubsonicProviderHelpers.Basico, query, 6000)

            'TRUNCATURA DA SINTESE DO EB1 PARA A TABELA DE NOTAS DO ENSINO BASICO
            For i As Integer = 1 To 3
                ' Adds a synthesis text column and a proposal id column for each period, for
                ' example Sintese2Periodo and FK_PropostaAvaliacao2Periodo for i = 2. The loop
                ' below writes to these names.
                CriaCampo("Sintese" & i & "Periodo", "M_LinhaMatriculaNotas", "TEXT")
                CriaCampo("FK_PropostaAvaliacao" & i & "Periodo", "M_LinhaMatriculaNotas", "INT")
            Next

            For j As Integer = 1 To 3
                Dim campo_sintese_original As String = "Sintese" & j & "Periodo"
                Dim campo_fk_proposta As String = "FK_PropostaAvaliacao" & j & "Periodo"
                query = "UPDATE M_LinhaMatriculaNotas " &
                    "SET " & campo_sintese_original & " = Sintese, " & campo_fk_proposta & " = 0, ModifiedBy = 'GALMELIO-TRUNCATURA', ModifiedOn = GETDATE() " &
                    "From M_LinhaMatriculaNotas INNER JOIN M_LinhaMatricula ON FK_LinhaMatricula = PK_LinhaMatricula " &
                    "INNER JOIN M_Matricula ON M_LinhaMatricula.FK_Matricula = PK_Matricula " &
                    "INNER JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " &
                    "INNER JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular " &
                    "INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular " &
                    "INNER JOIN P_ProfessorSintesesPreEscolar ON M_LinhaMatricula.FK_Matricula = P_ProfessorSintesesPreEscolar.FK_Matricula " &
                    "AND P_ProfessorSintesesPreEscolar.FK_Disciplina = C_MatrizCurricular.FK_Disciplina " &
                    "AND P_ProfessorSintesesPreEscolar.FK_Turma = M_Matricula.FK_Turma " &
                    "WHERE PK_ProfessorSintesePreEscolar = (SELECT MAX(PK_ProfessorSintesePreEscolar) FROM P_ProfessorSintesesPreEscolar " &
                    "WHERE FK_Disciplina = C_MatrizCurricular.FK_Disciplina AND FK_Turma = M_Matricula.FK_Turma " &
                    "AND FK_Matricula = M_LinhaMatricula.FK_Matricula AND Periodo = " & j & ") " &
                    "AND FK_SituacaoMatricula = 1 AND FK_SituacaoDaMatricula = 1"
                ' Updates grade rows that already exist: it writes Sintese into the period-j
                ' column and sets that period's proposal id to 0. It uses only the newest
                ' synthesis (highest PK) for that enrolment, class, discipline and period, and
                ' only active enrolments and lines.
                ExecuteSQL(SubsonicProviderHelpers.Basico, query, 6000)

                'TRUNCATURA DE LINHAS COM SINTESE NAS NOTAS INEXISTENTES NESSE PERIODO
                Dim strCamposBase As String = ""
                ' These two strings hold extra columns and matching values for the insert below.
                ' Each starts with a comma so it can follow NotaExame and '' directly.
                Dim strValoresBase As String = ""
                For k As Integer = 1 To 3
                    ' This check does not depend on k, so either all three passes run or none do.
                    ' When it fails, both strings stay empty and the insert sets only its fixed
                    ' columns.
                    If Not VerificaExisteCampoTabela("FaltasJustificadas1Periodo", "M_LinhaMatriculaNotas") Then
                        Exit For
                    End If

                    strCamposBase &= ", FK_AvaliacaoQuantitativaQualitativa" & k & "Periodo" & _
                        ", FK_Alinea" & k & "Periodo" & _
                        ", FaltasJustificadas" & k & "Periodo" & _
                        ", FaltasInjustificadas" & k & "Periodo"
                    ' Adds four zeros for the four columns just added, keeping the column and
                    ' value lists aligned.
                    strValoresBase &= ", 0, 0, 0, 0"

                    ' The period being processed is skipped because the insert already names its
                    ' two columns. For j = 2 the lists gain twelve columns from the four-column
                    ' groups, plus Sintese1Periodo, FK_PropostaAvaliacao1Periodo, Sintese3Periodo
                    ' and FK_PropostaAvaliacao3Periodo, sixteen in all.
                    If k = j Then
                        Continue For
                    Else
                        strCamposBase &= ", Sintese" & k & "Periodo" & _
                            ", FK_PropostaAvaliacao" & k & "Periodo"
                        ' When the lists are built, each other period gets an empty text and a
                        ' zero id, matching the two columns named just above.
                        strValoresBase &= ", '', 0"
                    End If
                Next

                ' Creates grade rows only for curriculum lines that have none yet (LEFT OUTER JOIN
                ' with FK_LinhaMatricula IS NULL), again from the newest synthesis of period j.
                ' The update above runs first in every pass. So a line with no grades gets a row
                ' here in pass 1, and in passes 2 and 3 that row already exists and is filled by
                ' the update instead of being inserted again.
                query = "INSERT INTO M_LinhaMatriculaNotas (FK_LinhaMatricula, " & campo_fk_proposta & ", " & campo_sintese_original & ", CreatedBy, CreatedOn, NotaExame " & strCamposBase & ")" & _
                            " SELECT PK_LinhaMatricula, 0, Sintese, 'GALMELIO-TRUNCATURA', GETDATE(), '' " & strValoresBase & _
                            " FROM M_LinhaMatricula INNER JOIN P_ProfessorSintesesPreEscolar ON M_LinhaMatricula.FK_Matricula = P_ProfessorSintesesPreEscolar.FK_Matricula" & _
                            " LEFT OUTER JOIN M_LinhaMatriculaNotas ON PK_LinhaMatricula = FK_LinhaMatricula" & _
                            " INNER JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno" & _
                            " INNER JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular" & _
                            " INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular" & _
                            " INNER JOIN M_Matricula ON M_LinhaMatricula.FK_Matricula = PK_Matricula" & _
                            " WHERE P_ProfessorSintesesPreEscolar.FK_Turma = M_OfertaCurricular.FK_Turma AND P_ProfessorSintesesPreEscolar.FK_Disciplina = C_MatrizCurricular.FK_Disciplina" & _
                            " AND FK_LinhaMatricula IS NULL" & _
                            " AND PK_ProfessorSintesePreEscolar = (SELECT MAX(PK_ProfessorSintesePreEscolar) FROM P_ProfessorSintesesPreEscolar" & _
                            " WHERE FK_Disciplina = C_MatrizCurricular.FK_Disciplina AND FK_Turma = M_OfertaCurricular.FK_Turma AND FK_Matricula = M_LinhaMatricula.FK_Matricula" & _
                            " AND Periodo = " & j & ")" & _
                            " AND FK_SituacaoMatricula = 1 AND FK_SituacaoDaMatricula = 1"

                ExecuteSQL(SubsonicProviderHelpers.Basico, query, 6000)
            Next

            ' Adds link and period columns to both evaluation tables. Their rows can then point to
            ' a grade row rather than to a synthesis row before the synthesis table is renamed.
            CriaCampo("FK_LinhaMatriculaNota", "P_ProfessorSintesesAvaliacao", "INT")
            CriaCampo("Periodo", "P_ProfessorSintesesAvaliacao", "INT")
            CriaCampo("FK_LinhaMatriculaNota", "P_ProfessorSintesesDominiosAvaliacao", "INT")
            CriaCampo("Periodo", "P_ProfessorSintesesDominiosAvaliacao", "INT")
            ' The class list comes from both P_ProfessorSintesesAvaliacao and
            ' P_ProfessorSintesesDominiosAvaliacao.
            query = "SELECT DISTINCT FK_Turma FROM P_ProfessorSintesesAvaliacao INNER JOIN P_ProfessorSintesesPreEscolar ON FK_ProfessorSintesePreEscolar = PK_ProfessorSintesePreEscolar " & _
                "UNION SELECT FK_Turma FROM P_ProfessorSintesesDominiosAvaliacao INNER JOIN P_ProfessorSintesesPreEscolar ON FK_ProfessorSintesePreEscolar = PK_ProfessorSintesePreEscolar"
            ' UNION already removes repeated class ids, so the loop below handles each class once.
            Dim d_table_turmas As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, query).Tables(0)
            For Each row As DataRow In d_table_turmas.Rows

                'AJUSTAR CAMPOS NA TABELA DE AVALIACAO E DOMINIOS, PARA PASSAR DE FK_PreSintese PARA FK_LinhaMatriculaNota
                query = "UPDATE {0} " & _
                    "SET FK_LinhaMatriculaNota = PK_LinhaMatriculaNota, Periodo = P_ProfessorSintesesPreEscolar.Periodo, ModifiedOn = GETDATE(), ModifiedBy = 'GALMELIO-TRUNCATURA' " & _
                    "FROM {0} INNER JOIN P_ProfessorSintesesPreEscolar ON FK_ProfessorSintesePreEscolar = PK_ProfessorSintesePreEscolar " & _
                    "INNER JOIN M_Matricula ON P_ProfessorSintesesPreEscolar.FK_Matricula = PK_Matricula " & _
                    "AND P_ProfessorSintesesPreEscolar.FK_Turma = M_Matricula.FK_Turma " & _
                    "INNER JOIN M_LinhaMatricula ON PK_Matricula = M_LinhaMatricula.FK_Matricula " & _
                    "INNER JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " & _
                    "INNER JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular " & _
                    "AND P_ProfessorSintesesPreEscolar.FK_Turma = M_OfertaCurricular.FK_Turma " & _
                    "INNER JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular " & _
                    "AND P_ProfessorSintesesPreEscolar.FK_Disciplina = C_MatrizCurricular.FK_Disciplina " & _
                    "INNER JOIN M_LinhaMatriculaNotas ON PK_LinhaMatricula = FK_LinhaMatricula " & _
                    "WHERE FK_SituacaoMatricula = 1 AND FK_SituacaoDaMatricula = 1 " & _
                    "AND M_Matricula.FK_Turma = " & row("FK_Turma")

                ' The same template is formatted once for each evaluation table, with {0} filled
                ' in both UPDATE and FROM. The class filter is already built into the string, so
                ' both tables are relinked for the same class.
                ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(query, "P_ProfessorSintesesAvaliacao"), 6000)
                ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(query, "P_ProfessorSintesesDominiosAvaliacao"), 6000)
            Next

            'INSERIR PROPOSTAS DE AVALIACAO DO ANO POR TURMA
            query = "SELECT P1DataFim FROM D_AnoLectivo WHERE Ano = 2010"
            ' Reads the first-period end date for the hard-coded Ano value from the Ident
            ' database. Only the first returned row is used below.
            Dim d_table_ano_lectivo As DataTable = GetDataSet(SubsonicProviderHelpers.Ident, query).Tables(0)

            ' The table is created even when no year row exists, so the schema is in place either
            ' way.
            CriaTabela("P_DatasBloqueamentoPropostasAvaliacao")
            If d_table_ano_lectivo.Rows.Count > 0 Then
                ' Inserts one row per class that has period-1 syntheses for a matching enrolment,
                ' all with the same Data1Periodo. The date is formatted through ToSqlDate and
                ' embedded as a quoted literal. GROUP BY on the class gives the single row per
                ' class.
                query = "INSERT INTO P_DatasBloqueamentoPropostasAvaliacao (FK_Turma, Data1Periodo, CreatedOn, CreatedBy) " & _
                    "SELECT P_ProfessorSintesesPreEscolar.FK_Turma, '" & CDate(d_table_ano_lectivo.Rows(0).Item(0)).ToSqlDate & "', GETDATE(), 'GALMELIO-TRUNCATURA' " & _
                    "FROM P_ProfessorSintesesPreEscolar INNER JOIN M_Matricula ON P_ProfessorSintesesPreEscolar.FK_Turma = M_Matricula.FK_Turma " & _
                    "AND P_ProfessorSintesesPreEscolar.FK_Matricula = PK_Matricula " & _
                    "WHERE Periodo = 1 " & _
                    "GROUP BY P_ProfessorSintesesPreEscolar.FK_Turma"

                ExecuteSQL(SubsonicProviderHelpers.Basico, query, 0)
            End If

            'RENOMEACAO DA TABELA DE SINTESES DO ENSINO BASICO DE 1 CICLO - DADOS TRUNCADOS VÃO FICAR NESTA NOVA TABELA
            AlteraNomeTabela("P_ProfessorSintesesPreEscolar", "P_ProfessorSintesesPreEscolar_BAK")
        End If


    End Sub

#End Region

End Class
End Namespace
