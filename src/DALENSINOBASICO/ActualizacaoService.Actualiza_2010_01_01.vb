' Runs one fixed, ordered upgrade step as a single private function of the partial class
' ActualizacaoService. It calls the class's CriaTabela, CriaCampo and AlteraNomeCampoNaTabela
' helpers with literal table, field and column-definition strings. It then registers disciplines
' under fixed ids and builds a series of curricula, each from a discipline list string and one
' shared dictionary of weekly loads. Later steps depend on names and numbers set up by earlier
' ones, such as a renamed field passed again to CriaCampo, and checks keyed by the numbers given
' to earlier curriculum calls. Everything runs inside one Try, so the first exception stops the
' sequence, is logged and makes the function return False. Nothing in the function reverses steps
' that finished before that point.
#Region "Imports Directives"

Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports Dorvevo.Framework.Base
Imports Dorvevo.Framework.DataLayer
Imports LorroTix.DALENSINOBASICO
Imports Inovar.FrameWork.Utils.Data
Imports ServiceStack.OrmLite
Imports Newtonsoft.Json
Imports Inovar.FrameWork.Utils.Email
Imports Inovar.FrameWork.Utils.Common
Imports System.Web


#End Region


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService
#Region "***** CÓDIGO PARA COLOCAR AS NOVAS ACTUALIZAÇÕES *****"



#Region "Actualiza_2010_01_01"

    'Em tempos o servidor do Inovar sofreu várias falhas e foi preciso voltar a acrescentar todos os canpos das tabelas novas e anteriores
    'Para todas estas actualizações que vocês vêm colocar como tag no FOGBUGZ vou pedir para colocar neste metodo _______ ÁREAS ESPECIFICAS de todas as novas tabelas
    'e ALTERAÇÕES de nomes de tabelas e campos, exemplos: (CriaTabela, CriaCampo, AlteraNomeTabela, AlteraNomeCampoNaTabela)
    Private Function Actualiza_2010_01_01() As Boolean
        ' Returns True only when every call below finishes without throwing. The Catch at the end
        ' turns any exception into one logged message and a False result, so callers get a single
        ' Boolean for the whole sequence rather than one per step.
        Try

            ' ##############################################################################
            ' Lista de Tabelas Criadas no Inovar Mais e que não existem para já no Inovar, e que
            ' e que temos de criar no Inovar
            ' ##############################################################################

            CriaTabela("D_Configuracao")
            ' The calls share table names only as literal strings, with prefixes such as C_, M_,
            ' P_ and D_ that the later CriaCampo calls repeat exactly. A table name changed here
            ' must also be changed in every CriaCampo call that targets it.
            CriaTabela("C_Curso")
            CriaTabela("C_Disciplina")
            CriaTabela("C_MatrizCurricular")
            CriaTabela("M_Turma")
            CriaTabela("M_Matricula")
            CriaTabela("M_LinhaMatricula")
            CriaTabela("M_OfertaCurricular")
            CriaTabela("M_OfertaProfessor")
            CriaTabela("M_MatriculaFalta")
            CriaTabela("M_MatriculaComportamentoAluno")
            CriaTabela("M_MatriculaRegistoAvaliacao")
            CriaTabela("P_ProfessorSinteses")
            ' P_ProfessorSintesesPreEscolar is requested only when VerificaExisteTabela reports no
            ' table with the _BAK suffix. The later CriaCampo on this table has its own existence
            ' check for the same reason.
            If VerificaExisteTabela("P_ProfessorSintesesPreEscolar_BAK", "") = False Then CriaTabela("P_ProfessorSintesesPreEscolar")
            CriaTabela("P_ProfessorSumario")
            CriaTabela("D_TempoLectivo")
            CriaTabela("D_TabelaAvaliacaoQuantitativaQualitativa")
            CriaTabela("D_TabelaAvaliacaoAlineas")
            CriaTabela("M_LinhaMatriculaNotas")
            CriaTabela("M_OfertaTurno")

            ' Renames FK_ProfessorSubstituto to FK_ProfessorQueFoiSubstituido in
            ' P_ProfessorSumario. The new name is passed to CriaCampo further down for the same
            ' table, so the rename stays ahead of that call and both strings must change together.
            AlteraNomeCampoNaTabela("P_ProfessorSumario", "FK_ProfessorSubstituto", "FK_ProfessorQueFoiSubstituido")
            ' Same pattern for the substituted discipline: FK_DisciplinaQueFoiSubstituida is
            ' passed to CriaCampo again after the second batch of tables.
            AlteraNomeCampoNaTabela("P_ProfessorSumario", "FK_DisciplinaSubstDada", "FK_DisciplinaQueFoiSubstituida")

            ' CriaCampo takes the field name first, then the table, then an SQL column definition;
            ' AlteraNomeCampoNaTabela takes the table first. Every definition in this batch is
            ' declared NULL.
            CriaCampo("DecretoLei", "C_Curso", "VARCHAR(255) NULL")
            CriaCampo("FK_NivelEnsino", "C_Curso", "INT NULL")
            CriaCampo("CursoOficial", "C_Curso", "BIT NULL")
            CriaCampo("FK_Nivel", "M_Matricula", "INT NULL")
            CriaCampo("FK_GrupoOpcaoDisciplinar", "C_MatrizCurricular", "INT NULL")
            CriaCampo("Oficial", "C_Disciplina", "BIT NULL")
            CriaCampo("FK_TipoAvaliacao", "C_Curso", "INT NULL")
            CriaCampo("FK_OfertaTurno", "P_ProfessorSumario", "INT NULL")
            CriaCampo("FK_LinhaMatricula", "M_MatriculaFalta", "INT NULL")
            ' D_Configuracao receives fields in three separate places in this method, all after
            ' CriaTabela("D_Configuracao") at the top.
            CriaCampo("SumariosObrigatoriosFaltas", "D_Configuracao", "BIT NULL")
            CriaCampo("AlunoComNEE", "M_Matricula", "BIT NULL")
            CriaCampo("CargaHorariaSemanal", "M_OfertaCurricular", "FLOAT NULL")
            CriaCampo("MateriaDaDisciplina", "P_ProfessorSumario", "BIT NULL")
            ' Target name of the rename above; by the time this runs, the rename on
            ' P_ProfessorSumario has already been attempted.
            CriaCampo("FK_ProfessorQueFoiSubstituido", "P_ProfessorSumario", "INT NULL")

            ' Second batch of tables. Several of them, such as C_DistribuicaoCurricular,
            ' C_ParametroCurriculoDisciplina and C_AreaParametroCurriculoDisciplina, get fields in
            ' the batch that follows, so this batch has to stay ahead of those CriaCampo calls.
            CriaTabela("C_DistribuicaoCurricular")
            CriaTabela("M_RegistoDisciplinar")
            CriaTabela("D_MotivoDisciplinar")
            CriaTabela("D_PenaDisciplinar")
            CriaTabela("C_ParametroCurriculoDisciplina")
            CriaTabela("P_ProfessorSintesesAvaliacao")
            CriaTabela("M_EquipaPedagogicaSinteses")
            CriaTabela("D_ActividadesNaoLectivas")
            CriaTabela("P_ProfessorActividadesNaoLectivas")
            CriaTabela("P_SumariosActividadesNaoLectivas")
            CriaTabela("M_ProfessorAulasApoio")
            CriaTabela("P_SumariosAulasApoio")
            CriaTabela("P_ProfessorAulasConjuntas")
            CriaTabela("C_AreaParametroCurriculoDisciplina")
            CriaTabela("P_ProfessorSintesesDominiosAvaliacao")
            CriaTabela("D_AvaliacaoQualitativaNivelEnsino")
            CriaTabela("M_MatriculaFaltaAulasApoio")
            CriaTabela("D_RegistoExames1Ciclo")
            CriaTabela("D_RegistoExames2_3Ciclo")
            CriaTabela("P_SumariosNaoIntegrados")
            CriaTabela("P_ProfessorSintesesExtra")
            CriaTabela("M_MatriculaAlunosRepetentes")
            CriaTabela("P_ProfessorAgenda")
            CriaTabela("D_MotivoNaoSujeitoAvaliacao")

            ' CriaCampo for FK_TempoLectivo runs only when VerificaExisteCampoTabela reports no
            ' TempoLectivo field on P_SumariosActividadesNaoLectivas.
            If VerificaExisteCampoTabela("P_SumariosActividadesNaoLectivas", "TempoLectivo") = False Then CriaCampo("FK_TempoLectivo", "P_SumariosActividadesNaoLectivas", "INT NULL")
            ' Second use of FK_DisciplinaQueFoiSubstituida, the target name of the earlier rename
            ' on P_ProfessorSumario.
            CriaCampo("FK_DisciplinaQueFoiSubstituida", "P_ProfessorSumario", "INT NULL")
            CriaCampo("FK_AnoNaTurma", "M_Matricula", "INT NULL")
            ' Guarded because the creation of P_ProfessorSintesesPreEscolar above is conditional.
            ' Whenever VerificaExisteTabela reports that table absent, adding
            ' FK_TipoAvaliacaoSintese is skipped instead of attempted.
            If VerificaExisteTabela("P_ProfessorSintesesPreEscolar", "") Then CriaCampo("FK_TipoAvaliacaoSintese", "P_ProfessorSintesesPreEscolar", "INT NULL")
            CriaCampo("FK_Disciplina", "M_MatriculaComportamentoAluno", "INT NULL")
            ' Links C_ParametroCurriculoDisciplina to C_AreaParametroCurriculoDisciplina by field
            ' name. Both tables come from the second batch, and each also gets its own AnoLectivo
            ' field a few calls later.
            CriaCampo("FK_AreaParametroCurriculoDisciplina", "C_ParametroCurriculoDisciplina", "INT NULL")
            CriaCampo("CargaHoraria", "C_DistribuicaoCurricular", "FLOAT NULL")
            CriaCampo("FK_NivelEnsino", "C_AreaParametroCurriculoDisciplina", "INT NULL")
            CriaCampo("FK_OfertaTurnoDiscSubstituida", "P_ProfessorSumario", "INT NULL")
            CriaCampo("SumarioAulasConjuntas", "P_ProfessorSumario", "VARCHAR(50) NULL")
            CriaCampo("AnoLectivoParametro", "C_ParametroCurriculoDisciplina", "INT NULL")
            CriaCampo("AnoLectivoAreaParametro", "C_AreaParametroCurriculoDisciplina", "INT NULL")
            CriaCampo("AnoLectivoAlinea", "D_TabelaAvaliacaoAlineas", "INT NULL")
            CriaCampo("HorasSPO", "M_Matricula", "FLOAT NULL")
            CriaCampo("DTPodeApagarFaltasDiscMaterial", "D_Configuracao", "BIT NULL")
            CriaCampo("TotalAulasFaltasPorPeriodo", "D_Configuracao", "BIT NULL")
            CriaCampo("UsaSige2", "D_Configuracao", "BIT NULL")
            CriaCampo("UsaSige3", "D_Configuracao", "BIT NULL")
            ' NaoSujeitoAvaliacao and FK_MotivoNaoSujeitoAvaliacao on M_Matricula go with the
            ' D_MotivoNaoSujeitoAvaliacao table requested in the second batch.
            CriaCampo("NaoSujeitoAvaliacao", "M_Matricula", "BIT NULL")
            CriaCampo("FK_MotivoNaoSujeitoAvaliacao", "M_Matricula", "INT NULL")
            CriaCampo("GrupoTurmas", "P_SumariosAulasApoio", "VARCHAR(255) NULL")

            ' CriaNovasDisciplinas receives an explicit id, a full name, an abbreviation, a short
            ' code and a final 0 or 1. Ids 1 to 46 run without gaps and are the numbers used in
            ' every disciplinas string and cargas key below, so renumbering an id means rewriting
            ' those strings too.
            CriaNovasDisciplinas(1, "Área de Formação Pessoal e Social", "AFPS", "AFPS", 1)
            CriaNovasDisciplinas(2, "Área de Expressão e Comunicação", "AEC", "AEC", 1)
            CriaNovasDisciplinas(3, "Área de Estudo e Conhecimento do Meio", "AECM", "AECM", 1)
            CriaNovasDisciplinas(4, "Língua Portuguesa", "LPort", "L.POR", 1)
            CriaNovasDisciplinas(5, "Matemática", "Mat", "MATEM", 1)

            CriaNovasDisciplinas(6, "Estudo do Meio", "EstMeio", "E.MEIO", 1)
            CriaNovasDisciplinas(7, "Expressões Artísticas", "EArt", "E.ART", 1)
            CriaNovasDisciplinas(8, "Expressões Físico-Motores", "EFisicoMot", "E.F.M", 1)
            CriaNovasDisciplinas(9, "Área de Projecto", "AProj", "A. PROJ", 1)
            CriaNovasDisciplinas(10, "Estudo Acompanhado", "EAcomp", "E. ACOMP.", 1)
            CriaNovasDisciplinas(11, "Formação Cívica", "FCivica", "F. CIVIC", 1)
            CriaNovasDisciplinas(12, "Educação Moral e Religiosa", "EMoralRel", "E.M.R.", 1)

            ' Ids 13 to 16 are the only ids that appear with a nonzero third value (21, 22 or 24)
            ' in the disciplinas strings below, sometimes twice in the same list.
            CriaNovasDisciplinas(13, "Inglês", "ING.", "ING", 1)
            CriaNovasDisciplinas(14, "Francês", "FRAN.", "FRAN", 1)
            CriaNovasDisciplinas(15, "Alemão", "ALEM.", "ALE", 1)
            CriaNovasDisciplinas(16, "Espanhol", "ESP.", "ESP", 1)

            CriaNovasDisciplinas(17, "Ciências da Natureza", "Cient. Natur.", "C.NAT", 1)
            CriaNovasDisciplinas(18, "Educação Visual e Tecnológica", "Edu. Visu. Tecn.", "E.V.T", 1)
            CriaNovasDisciplinas(19, "Educação Musical", "Edu. Mus.", "E.MUS", 1)
            CriaNovasDisciplinas(20, "Educação Física", "Edu. Física", "E.FIS", 1)

            ' Ids 21 and 22 are the only disciplines in this method created with 0 as the last
            ' argument; all others pass 1.
            CriaNovasDisciplinas(21, "Natação", "NAT.", "NAT", 0)
            CriaNovasDisciplinas(22, "Xadrês", "XAD.", "XAD", 0)
            CriaNovasDisciplinas(23, "Desenvolvimento Pessoal e Social", "DPS.", "DPS", 1)

            CriaNovasDisciplinas(24, "História da Geografia Portuguesa", "HGP.", "HGP", 1)
            CriaNovasDisciplinas(25, "Religião Moral Católica", "RMC.", "RMC", 1)
            CriaNovasDisciplinas(26, "Religião Moral (Outras)", "RM-O.", "RM-O", 1)

            CriaNovasDisciplinas(27, "Estudos Sociais", "E-SO.", "E-SO", 1)

            CriaNovasDisciplinas(28, "Ciências", "CIEN.", "CIEN", 1)
            CriaNovasDisciplinas(29, "História", "HIST.", "HIST", 1)
            CriaNovasDisciplinas(30, "Geografia", "GEO.", "GEO", 1)

            CriaNovasDisciplinas(31, "Ciências Naturais", "C-NAT.", "C-NAT", 1)
            CriaNovasDisciplinas(32, "Físico-Química", "F-Q.", "FQ", 1)

            CriaNovasDisciplinas(33, "Educação Visual", "ED-VI.", "ED-VI", 1)
            CriaNovasDisciplinas(34, "Educação Tecnológica", "ED-TEC.", "ED-TEC", 1)
            CriaNovasDisciplinas(35, "Expressões e Formação Cívica", "EX-FC.", "EX-FC", 1)
            CriaNovasDisciplinas(36, "História e Geografia de Portugal", "HISTGP.", "HISTGP", 1)
            CriaNovasDisciplinas(37, "Investigação e Apoio Multidisciplinar", "INV-MUL.", "INVMUL", 1)
            CriaNovasDisciplinas(38, "Meio Físico e Social", "MEIO-FS.", "MEIOFS", 1)
            CriaNovasDisciplinas(39, "Expressão Dramática", "EXP-DRM.", "EXPDRM", 1)
            CriaNovasDisciplinas(40, "Formação Pessoal e Social", "F-PESOC.", "FPESOC", 1)
            CriaNovasDisciplinas(41, "Área Vocacional", "A-VOC.", "AVOC", 1)
            CriaNovasDisciplinas(42, "Ciências Físicas e Naturais", "C-FN.", "CFN", 1)
            CriaNovasDisciplinas(43, "História e Geografia", "H-GEO.", "H-GEO", 1)
            CriaNovasDisciplinas(44, "Área Profissionalizante", "A-PROF.", "A-PROF", 1)
            CriaNovasDisciplinas(45, "Linguagem, Aritmética e Conhecimento do Meio", "L.A.C.M.", "LACM", 1)
            CriaNovasDisciplinas(46, "Introdução às Tecnologias da Informação e Comunicação", "Int Tec Inf Com", "ITIC", 1)

            ' These corrections come after the creation calls for the same ids. Id 22 was created
            ' as Xadrês, id 8 with a different wording, and id 1 is passed the same name it was
            ' created with.
            CorrigeNomeDisciplina(1, "Área de Formação Pessoal e Social")
            CorrigeNomeDisciplina(22, "Xadrez")
            CorrigeNomeDisciplina(8, "Expressão Físico-Motoras")


            ' Acerta a Seed para as próximas disciplinas criadas pelos utilizadores
            AlteraSeedTabela("C_Disciplina", "PK_Disciplina", 20000)

            ' #############################################################################
            ' CURRICULO DO NIVEL DE ENSINO PRE-ESCOLARES
            ' (Embora não tenha componentes no Inovar Mais adicionei para compatibilidade com o Inovar)
            ' #############################################################################
            Dim disciplinas As String = ""
            ' One dictionary shared by every curriculum block: each block empties it with Clear,
            ' refills it and hands it to CriaCurriculoOficialAntesVersao2010100. Dictionary.Add
            ' throws on a repeated key, so a key duplicated inside one block would abort the whole
            ' method through the Catch.
            Dim cargas As New System.Collections.Generic.Dictionary(Of String, Double)() ' String,Double

            ' Entries are separated by #, and each holds discipline id, position and a third
            ' value, all comma-separated. Here ids 1, 2 and 3 sit at positions 1 to 3, each with
            ' third value 0.
            disciplinas = "1,1,0#2,2,0#3,3,0"

            ' Each key is discipline id#middle number#position. The first and last parts match an
            ' entry of disciplinas, and the middle number runs over the two bounds passed just
            ' before cargas, here 1 to 4. That gives 3 entries × 4 = 12 keys, all with load 0.0.
            cargas.Add("1#1#1", 0.0)
            cargas.Add("2#1#2", 0.0)
            cargas.Add("3#1#3", 0.0)

            cargas.Add("1#2#1", 0.0)
            cargas.Add("2#2#2", 0.0)
            cargas.Add("3#2#3", 0.0)

            cargas.Add("1#3#1", 0.0)
            cargas.Add("2#3#2", 0.0)
            cargas.Add("3#3#3", 0.0)

            cargas.Add("1#4#1", 0.0)
            cargas.Add("2#4#2", 0.0)
            cargas.Add("3#4#3", 0.0)

            ' The two strings after disciplinas are filled only in this call; every later
            ' curriculum call passes empty strings there. The 1 and 4 before cargas bound the
            ' middle numbers of the keys above.
            CriaCurriculoOficialAntesVersao2010100("Pré-Escolar", "Lei Nº 5/97", 1, 5, disciplinas, "Pré-Escolar", "Pré-Escolar", 1, 4, cargas)

            ' #############################################################################
            '  CURRICULO DO 1º CICLO (EM VIGOR EM 2010 PARA O ANO DE 1ª A 4ª CLASSE)
            ' #############################################################################
            disciplinas = "4,1,0#13,2,21#5,3,0#6,4,0#7,5,0#8,6,0#9,7,0#10,8,0#11,9,0#12,10,0"

            ' Clear drops the pre-school keys so the call below receives only entries for this
            ' curriculum; the same dictionary object is reused.
            cargas.Clear()
            ' Ten keys for each middle number from 5 to 8, one per position in disciplinas, for 40
            ' entries, all with load 0.0.
            cargas.Add("4#5#1", 0.0)
            ' INGLES (ING.)
            cargas.Add("13#5#2", 0.0)
            ' MATEMÁTICA (MATEM.)
            cargas.Add("5#5#3", 0.0)
            cargas.Add("6#5#4", 0.0)
            cargas.Add("7#5#5", 0.0)
            cargas.Add("8#5#6", 0.0)
            cargas.Add("9#5#7", 0.0)
            cargas.Add("10#5#8", 0.0)
            ' EDUCAÇÃO CÍVICA (EDU.CIVICA)
            cargas.Add("11#5#9", 0.0)
            cargas.Add("12#5#10", 0.0)
            cargas.Add("4#6#1", 0.0)
            ' INGLÊS (ING.)
            cargas.Add("13#6#2", 0.0)
            ' MATEMÁTICA (MATEM.)
            cargas.Add("5#6#3", 0.0)
            cargas.Add("6#6#4", 0.0)
            cargas.Add("7#6#5", 0.0)
            cargas.Add("8#6#6", 0.0)
            cargas.Add("9#6#7", 0.0)
            cargas.Add("10#6#8", 0.0)
            ' EDUCAÇÃO CÍVICA (EDU.CIVICA)
            cargas.Add("11#6#9", 0.0)
            cargas.Add("12#6#10", 0.0)
            cargas.Add("4#7#1", 0.0)
            '  INGLÊS (ING.)
            cargas.Add("13#7#2", 0.0)
            ' MATEMÁTICA (MATEM.)
            cargas.Add("5#7#3", 0.0)
            cargas.Add("6#7#4", 0.0)
            cargas.Add("7#7#5", 0.0)
            cargas.Add("8#7#6", 0.0)
            cargas.Add("9#7#7", 0.0)
            cargas.Add("10#7#8", 0.0)
            ' EDUCAÇÃO CÍVICA (EDU.CIVICA)
            cargas.Add("11#7#9", 0.0)
            cargas.Add("12#7#10", 0.0)
            cargas.Add("4#8#1", 0.0)
            ' INGLÊS (ING.)
            cargas.Add("13#8#2", 0.0)
            ' MATEMÁTICA (MATEM.)
            cargas.Add("5#8#3", 0.0)
            cargas.Add("6#8#4", 0.0)
            cargas.Add("7#8#5", 0.0)
            cargas.Add("8#8#6", 0.0)
            cargas.Add("9#8#7", 0.0)
            cargas.Add("10#8#8", 0.0)
            ' EDUCAÇÃO CÍVICA (EDU.CIVICA)
            cargas.Add("11#8#9", 0.0)
            cargas.Add("12#8#10", 0.0)

            ' The bounds 5 and 8 match the middle numbers above. The 2 and 5 before disciplinas
            ' are passed again, with the same bounds, by a later curriculum call and by
            ' AssociaDisciplinaCurriculo.
            CriaCurriculoOficialAntesVersao2010100("1º Ciclo Ensino Básico", "Decreto Lei Nº 6/2001", 2, 5, disciplinas, "", "", 5, 8, cargas)

            ' #############################################################################
            '  CURRICULO DO 2º CICLO
            ' #############################################################################
            disciplinas = "4,1,0#13,2,22#14,3,22#15,4,22#16,5,22#24,6,0#5,7,0#17,8,0#18,9,0#19,10,0#20,11,0#9,12,0#10,13,0#11,14,0#12,15,0#23,16,0"

            ' Sixteen positions for middle numbers 9 and 10. The two years differ only at position
            ' 14 (id 11), with 2.0 and then 1.0, so the loads sum to 43 and 42.
            cargas.Clear()
            ' 5ºPORTUGUÊS
            cargas.Add("4#9#1", 5.0)
            ' 5ºINGLÊS
            cargas.Add("13#9#2", 3.0)
            ' 5ºFRANCÊS
            cargas.Add("14#9#3", 3.0)
            ' 5ºALEMÃO
            cargas.Add("15#9#4", 3.0)
            ' 5ºESPANHOL
            cargas.Add("16#9#5", 3.0)
            cargas.Add("24#9#6", 3.0)
            ' 5ºMATEMÁTICA
            cargas.Add("5#9#7", 4.0)
            ' 5ºCIÊNCIAS DA NATUREZA
            cargas.Add("17#9#8", 3.0)
            ' 5ºEDUCAÇÃO VISUAL E TECNOLÓGICA
            cargas.Add("18#9#9", 4.0)
            ' 5ºEDUCAÇÃO MUSICAL
            cargas.Add("19#9#10", 2.0)
            ' 5ºEDUCAÇÃO FÍSICA
            cargas.Add("20#9#11", 3.0)
            ' 5ºÁREA DE PROJECTO
            cargas.Add("9#9#12", 2.0)
            ' 5ºESTUDO ACOMPANHADO
            cargas.Add("10#9#13", 2.0)
            ' 5ºFORMAÇÃO CÍVICA
            cargas.Add("11#9#14", 2.0)
            ' Ids 12 and 23 close the list at positions 15 and 16, with 1.0 and 0.0 in both years.
            cargas.Add("12#9#15", 1.0)
            cargas.Add("23#9#16", 0.0)
            ' 6ºPORTUGUÊS
            cargas.Add("4#10#1", 5.0)
            ' 6ºINGLÊS
            cargas.Add("13#10#2", 3.0)
            ' 6ºFRANCÊS
            cargas.Add("14#10#3", 3.0)
            ' 6ºALEMÃO
            cargas.Add("15#10#4", 3.0)
            ' 6ºESPANHOL
            cargas.Add("16#10#5", 3.0)
            cargas.Add("24#10#6", 3.0)
            ' 6ºMATEMÁTICA
            cargas.Add("5#10#7", 4.0)
            ' 6ºCIÊNCIAS DA NATUREZA
            cargas.Add("17#10#8", 3.0)
            ' 6ºEDUCAÇÃO VISUAL E TECNOLÓGICA
            cargas.Add("18#10#9", 4.0)
            ' 6ºEDUCAÇÃO MUSICAL
            cargas.Add("19#10#10", 2.0)
            ' 6ºEDUCAÇÃO FÍSICA
            cargas.Add("20#10#11", 3.0)
            ' 6ºÁREA DE PROJECTO
            cargas.Add("9#10#12", 2.0)
            ' 6ºESTUDO ACOMPANHADO
            cargas.Add("10#10#13", 2.0)
            ' 6ºFORMAÇÃO CÍVICA
            cargas.Add("11#10#14", 1.0)
            cargas.Add("12#10#15", 1.0)
            cargas.Add("23#10#16", 0.0)

            ' The 3 and 1 before disciplinas and the bounds 9 and 10 are reused by a later
            ' second-cycle call that has a different list.
            CriaCurriculoOficialAntesVersao2010100("2º Ciclo Ensino Básico", "Decreto Lei Nº 6/2001", 3, 1, disciplinas, "", "", 9, 10, cargas)

            ' #############################################################################
            '  DESPACHO NORMATIVO Nº34/2001 (DEPOIS DE 2007)
            '  E
            '  DESPACHO COMUM - OPORTUNIDADE II  E  CID DOVE
            ' #############################################################################
            disciplinas = "4,1,0#13,2,21#27,3,0#5,4,0#28,5,0#19,6,0#20,7,0#25,8,0#23,9,0#18,10,0"
            ' A single middle number, 8, for all ten positions, matching the 8 and 8 passed as
            ' bounds; every load is 0.0.
            cargas.Clear()
            ' PORT.
            cargas.Add("4#8#1", 0.0)
            ' ING.
            cargas.Add("13#8#2", 0.0)
            ' EST.SOC.
            cargas.Add("27#8#3", 0.0)
            ' MAT.
            cargas.Add("5#8#4", 0.0)
            ' CIÊN.
            cargas.Add("28#8#5", 0.0)
            cargas.Add("19#8#6", 0.0)
            cargas.Add("20#8#7", 0.0)
            cargas.Add("25#8#8", 0.0)
            cargas.Add("23#8#9", 0.0)
            ' OP-EVT.
            cargas.Add("18#8#10", 0.0)

            ' The 6 and 5 before disciplinas appear again in a later one-year curriculum call that
            ' also uses bounds 8 and 8.
            CriaCurriculoOficialAntesVersao2010100("Despacho Normativo Nº34/2001", "Despacho Normativo Nº34/2001", 6, 5, disciplinas, "", "", 8, 8, cargas)

            ' #############################################################################
            '  CURRICULO DO 3º CICLO
            ' #############################################################################
            disciplinas = "4,1,0#13,2,22#14,3,22#15,4,22#16,5,22#13,6,24#14,7,24#15,8,24#16,9,24#29,10,0#30,11,0#5,12,0#31,13,0#32,14,0#33,15,0#34,16,0#20,17,0#46,18,0#9,19,0#10,20,0#11,21,0#12,22,0"


            ' Ids 13 to 16 occur twice in disciplinas: at positions 2 to 5 with third value 22,
            ' and at 6 to 9 with third value 24. The position keeps keys apart, so 13#11#2 and
            ' 13#11#6 are separate entries. Keys made only of discipline and middle number would
            ' collide, and Add would throw.
            cargas.Clear()
            ' 7ºPORTUGUÊS
            cargas.Add("4#11#1", 4.0)
            ' 7ºINGLÊS
            cargas.Add("13#11#2", 3.0)
            ' 7ºFRANCÊS
            cargas.Add("14#11#3", 3.0)
            ' 7ºALEMÃO
            cargas.Add("15#11#4", 3.0)
            ' 7ºESPANHOL
            cargas.Add("16#11#5", 3.0)
            ' 8ºINGLÊS
            cargas.Add("13#11#6", 3.0)
            ' 8ºFRANCÊS
            cargas.Add("14#11#7", 3.0)
            ' 8ºALEMÃO
            cargas.Add("15#11#8", 3.0)
            ' 8ºESPANHOL
            cargas.Add("16#11#9", 3.0)
            ' 7ºHISTÓRIA
            cargas.Add("29#11#10", 3.0)
            ' 7ºGEOGRAFIA
            cargas.Add("30#11#11", 2.0)
            ' 7ºMATEMÁTICA
            cargas.Add("5#11#12", 4.0)
            cargas.Add("31#11#13", 2.0)
            cargas.Add("32#11#14", 2.0)
            ' 7ºEDUCAÇÃO VISUAL
            cargas.Add("33#11#15", 2.0)
            cargas.Add("34#11#16", 2.0)
            ' 7ºEDUCAÇÃO FÍSICA
            cargas.Add("20#11#17", 3.0)
            ' Id 46 has load 0.0 for middle numbers 11 and 12, and 2.0 for 13.
            cargas.Add("46#11#18", 0.0)
            ' 7ºÁREA DE PROJECTO
            cargas.Add("9#11#19", 2.0)
            ' 7ºESTUDO ACOMPANHADO
            cargas.Add("10#11#20", 2.0)
            ' 7ºFORMAÇÃO CÍVICA
            cargas.Add("11#11#21", 1.0)
            ' 7ºEDUCAÇÃO MORAL E RELIGIOSA
            cargas.Add("12#11#22", 1.0)
            ' 8ºPORTUGUÊS
            cargas.Add("4#12#1", 4.0)
            ' 8ºINGLÊS
            cargas.Add("13#12#2", 2.0)
            ' 8ºFRANCÊS
            cargas.Add("14#12#3", 2.0)
            ' 8ºALEMÃO
            cargas.Add("15#12#4", 2.0)
            ' 8ºESPANHOL
            cargas.Add("16#12#5", 2.0)
            ' 9ºINGLÊS
            cargas.Add("13#12#6", 3.0)
            ' 9ºFRACÊS
            cargas.Add("14#12#7", 3.0)
            ' 9ºALEMÃO
            cargas.Add("15#12#8", 3.0)
            ' 9ºESPANHOL
            cargas.Add("16#12#9", 3.0)
            ' 8ºHISTÓRIA 
            cargas.Add("29#12#10", 3.0)
            ' 8ºGEOGRAFIA
            cargas.Add("30#12#11", 2.0)
            ' 8ºMATEMÁTICA
            cargas.Add("5#12#12", 5.0)
            cargas.Add("31#12#13", 2.0)
            cargas.Add("32#12#14", 2.0)
            ' 8ºEDUCAÇÃO VISUAL
            cargas.Add("33#12#15", 2.0)
            cargas.Add("34#12#16", 2.0)
            ' 8ºEDUCAÇÃO FÍSICA
            cargas.Add("20#12#17", 3.0)

            cargas.Add("46#12#18", 0.0)

            ' 8ºÁREA DE PROJECTO
            cargas.Add("9#12#19", 2.0)
            ' 8ºESTUDO ACOMPANHADO
            cargas.Add("10#12#20", 2.0)
            ' 8ºFORMAÇÃO CÍVICA
            cargas.Add("11#12#21", 1.0)
            ' 8ºEDUCAÇÃO MORAL E RELIGIOSA
            cargas.Add("12#12#22", 1.0)
            ' 9ºPORTUGUÊS
            cargas.Add("4#13#1", 4.0)
            ' 9ºINGLÊS
            cargas.Add("13#13#2", 3.0)
            ' 9ºFRANCÊS
            cargas.Add("14#13#3", 3.0)
            '  9ºALEMÃO
            cargas.Add("15#13#4", 3.0)
            ' 9ºESPANHOL
            cargas.Add("16#13#5", 3.0)
            ' 7ºINGLÊS
            cargas.Add("13#13#6", 2.0)
            ' 7ºFRACÊS
            cargas.Add("14#13#7", 2.0)
            ' 7ºALEMÃO
            cargas.Add("15#13#8", 2.0)
            ' 7ºESPANHOL
            cargas.Add("16#13#9", 2.0)
            ' 9ºHISTÓRIA
            cargas.Add("29#13#10", 2.0)
            '  9ºGEOGRAFIA
            cargas.Add("30#13#11", 3.0)
            ' 9ºMATEMÁTICA
            cargas.Add("5#13#12", 4.0)
            cargas.Add("31#13#13", 3.0)
            cargas.Add("32#13#14", 2.0)
            cargas.Add("33#13#15", 3.0)
            cargas.Add("34#13#16", 3.0)
            cargas.Add("20#13#17", 3.0)

            cargas.Add("46#13#18", 2.0)

            ' 9ºÁREA DE PROJECTO
            cargas.Add("9#13#19", 2.0)

            ' 9ºESTUDO ACOMPANHADO
            cargas.Add("10#13#20", 1.0)

            ' 9ºFORMAÇÃO CÍVICA
            cargas.Add("11#13#21", 1.0)

            ' 9ºEDUCAÇÃO MORAL E RELIGIOSA
            cargas.Add("12#13#22", 1.0)

            ' The bounds 11 and 13 cover three middle numbers with 22 positions each, so the
            ' dictionary holds 66 entries at this call.
            CriaCurriculoOficialAntesVersao2010100("Decreto Lei Nº 6/2001", "Decreto Lei Nº 6/2001", 4, 1, disciplinas, "", "", 11, 13, cargas)

            ' Called with 1 and then 2, 3 and 4. These last numbers are the ones passed before
            ' disciplinas, in first place, by the first-, second- and third-cycle curriculum calls
            ' above.
            VerificaSituacaoNotas_AvaliacaoQualitativaNivelEnsino(1, 2)
            VerificaSituacaoNotas_AvaliacaoQualitativaNivelEnsino(1, 3)
            VerificaSituacaoNotas_AvaliacaoQualitativaNivelEnsino(1, 4)

            ' The numbers match the first-cycle curriculum call. 2 and 5 are its numbers before
            ' disciplinas, 13 is the id listed there as 13,2,21, 5 and 8 are its bounds, and 21 is
            ' that entry's third value.
            AssociaDisciplinaCurriculo(1, 2, 13, 5, "Educação para a Cidadania", "", 5, 8, 21, 2008, 5, 4)

            ' Renomeia o curriculo
            RectificaNomeCurriculo(1, "Decreto Lei Nº 6/2009", "Despacho Nº 858/2009")

            ' Para o Nivel 2 falta a Formação Pessoal e a Área do Projecto
            ' O Nivel 1 alterou as disciplinas e estas alteraram as Cargas
            disciplinas = "4,1,0#5,2,0#6,3,0#35,4,0#13,5,0#20,6,0"

            ' Without Clear, the 66 third-cycle entries would be handed over together with the
            ' ones below.
            cargas.Clear()
            ' Integer literals here widen to Double. For each middle number from 5 to 8, the six
            ' loads sum to 7 + 7 + 4.5 + 4 + 2 + 3 = 27.5.
            cargas.Add("4#5#1", 7)
            cargas.Add("5#5#2", 7)
            cargas.Add("6#5#3", 4.5)
            cargas.Add("35#5#4", 4)
            cargas.Add("13#5#5", 2)
            cargas.Add("20#5#6", 3)
            cargas.Add("4#6#1", 7)
            cargas.Add("5#6#2", 7)
            cargas.Add("6#6#3", 4.5)
            cargas.Add("35#6#4", 4)
            cargas.Add("13#6#5", 2)
            cargas.Add("20#6#6", 3)
            cargas.Add("4#7#1", 7)
            cargas.Add("5#7#2", 7)
            cargas.Add("6#7#3", 4.5)
            cargas.Add("35#7#4", 4)
            cargas.Add("13#7#5", 2)
            cargas.Add("20#7#6", 3)
            cargas.Add("4#8#1", 7)
            cargas.Add("5#8#2", 7)
            cargas.Add("6#8#3", 4.5)
            cargas.Add("35#8#4", 4)
            cargas.Add("13#8#5", 2)
            cargas.Add("20#8#6", 3)

            ' Same 2 and 5 and the same bounds 5 to 8 as the first-cycle call, but with six
            ' positions instead of ten.
            CriaCurriculoOficialAntesVersao2010100("Despacho Nº 858/2009", "Despacho Nº 858/2009", 2, 5, disciplinas, "", "", 5, 8, cargas)

            ' #############################################################################
            '  CURRICULO DO 2º CICLO
            ' #############################################################################
            disciplinas = "4,1,0#13,2,22#14,3,22#15,4,22#16,5,22#36,6,0#5,7,0#17,8,0#18,9,0#19,10,0#20,11,0#11,12,0#37,13,0#12,14,0#23,15,0"
            ' Fifteen positions, with identical loads for middle numbers 9 and 10, summing to 42
            ' each. Compared with the earlier second-cycle list, id 36 takes position 6, ids 9 and
            ' 10 are absent and id 37 is added.
            cargas.Clear()
            'PORTUGUÊS
            cargas.Add("4#9#1", 5.0)

            'INGLÊS
            cargas.Add("13#9#2", 3.0)

            'FRANCÊS
            cargas.Add("14#9#3", 3.0)

            'ALEMÃO
            cargas.Add("15#9#4", 3.0)

            'ESPANHOL
            cargas.Add("16#9#5", 3.0)

            'HISTÓRIA E GEOGRAFIA
            cargas.Add("36#9#6", 3.0)

            'MATEMÁTICA
            cargas.Add("5#9#7", 5.0)

            'CIÊNCIAS DA NATUREZA
            cargas.Add("17#9#8", 3.0)

            'ED. VISUAL E TECNOLÓGICA
            cargas.Add("18#9#9", 3.0)

            'ED. MUSICAL
            cargas.Add("19#9#10", 3.0)

            'ED. FÍSICA
            cargas.Add("20#9#11", 3.0)

            cargas.Add("11#9#12", 1.0)

            'INVEST.
            cargas.Add("37#9#13", 2.0)

            cargas.Add("12#9#14", 1.0)

            cargas.Add("23#9#15", 1.0)
            cargas.Add("4#10#1", 5.0)
            cargas.Add("13#10#2", 3.0)
            cargas.Add("14#10#3", 3.0)
            cargas.Add("15#10#4", 3.0)
            cargas.Add("16#10#5", 3.0)
            cargas.Add("36#10#6", 3.0)
            cargas.Add("5#10#7", 5.0)
            cargas.Add("17#10#8", 3.0)
            cargas.Add("18#10#9", 3.0)
            cargas.Add("19#10#10", 3.0)
            cargas.Add("20#10#11", 3.0)
            cargas.Add("11#10#12", 1.0)
            cargas.Add("37#10#13", 2.0)
            cargas.Add("12#10#14", 1.0)
            cargas.Add("23#10#15", 1.0)

            ' Reuses the 3 and 1 and the bounds 9 and 10 of the earlier second-cycle call, under a
            ' different curriculum name.
            CriaCurriculoOficialAntesVersao2010100("Decreto Lei Nº 286/09", "Decreto Lei Nº 286/09", 3, 1, disciplinas, "", "", 9, 10, cargas)


            ' #############################################################################
            '  DESPACHO NORMATIVO Nº47/2008 (ANTES DE 2007)
            '  E
            '  DESPACHO COMUM - OPORTUNIDADE II  E  CID DOVE
            ' #############################################################################
            disciplinas = "4,1,0#13,2,22#14,3,22#15,4,22#16,5,22#13,6,24#14,7,24#15,8,24#16,9,24#29,10,0#30,11,0#5,12,0#31,13,0#32,14,0#33,15,0#34,16,0#20,17,0#11,18,0#37,19,0#12,20,0"
            ' Twenty positions for each middle number from 11 to 13, giving 60 entries. Languages
            ' appear twice as in the earlier third-cycle block, and ids 11, 37 and 12 take
            ' positions 18 to 20.
            cargas.Clear()
            '7ºPORTUGUÊS
            cargas.Add("4#11#1", 5.0)
            ' 7ºINGLÊS
            cargas.Add("13#11#2", 3.0)
            ' 7ºFRANCÊS
            cargas.Add("14#11#3", 3.0)
            '  7ºALEMÃO
            cargas.Add("15#11#4", 3.0)
            ' 7ºESPANHOL
            cargas.Add("16#11#5", 3.0)
            '  8ºINGLÊS
            cargas.Add("13#11#6", 3.0)
            '  8ºFRANCÊS
            cargas.Add("14#11#7", 3.0)
            '  8ºALEMÃO
            cargas.Add("15#11#8", 3.0)
            '  8ºESPANHOL
            cargas.Add("16#11#9", 3.0)
            '  7ºHISTÓRIA
            cargas.Add("29#11#10", 2.0)
            '  7ºGEOGRAFIA
            cargas.Add("30#11#11", 3.0)
            '  7ºMATEMÁTICA
            cargas.Add("5#11#12", 5.0)
            cargas.Add("31#11#13", 3.0)
            cargas.Add("32#11#14", 3.0)
            '  7ºEDUCAÇÃO VISUAL
            cargas.Add("33#11#15", 2.0)
            cargas.Add("34#11#16", 2.0)
            '  7ºEDUCAÇÃO FÍSICA
            cargas.Add("20#11#17", 3.0)
            cargas.Add("11#11#18", 1.0)
            '  7ºINVESTIGAC AP. MULTI
            cargas.Add("37#11#19", 2.0)
            cargas.Add("12#11#20", 1.0)
            '  8ºPORTUGUÊS
            cargas.Add("4#12#1", 5.0)
            '  8ºINGLÊS
            cargas.Add("13#12#2", 3.0)
            '  8ºFRANCÊS
            cargas.Add("14#12#3", 3.0)
            '  8ºALEMÃO
            cargas.Add("15#12#4", 3.0)
            '  8ºESPANHOL
            cargas.Add("16#12#5", 3.0)
            '  9ºINGLÊS
            cargas.Add("13#12#6", 3.0)
            '  9ºFRACÊS
            cargas.Add("14#12#7", 3.0)
            '  9ºALEMÃO
            cargas.Add("15#12#8", 3.0)
            '  9ºESPANHOL
            cargas.Add("16#12#9", 3.0)
            '  8ºHISTÓRIA
            cargas.Add("29#12#10", 3.0)
            '  8ºGEOGRAFIA
            cargas.Add("30#12#11", 2.0)
            '  8ºMATEMÁTICA
            cargas.Add("5#12#12", 5.0)
            cargas.Add("31#12#13", 3.0)
            cargas.Add("32#12#14", 3.0)
            '  8ºEDUCAÇÃO VISUAL
            cargas.Add("33#12#15", 2.0)
            cargas.Add("34#12#16", 2.0)
            '  8ºEDUCAÇÃO FÍSICA
            cargas.Add("20#12#17", 3.0)
            cargas.Add("11#12#18", 1.0)
            '  INVESTIGAC AP. MULTI
            cargas.Add("37#12#19", 2.0)
            cargas.Add("12#12#20", 1.0)
            '  9ºPORTUGUÊS
            cargas.Add("4#13#1", 6.0)
            '  9ºINGLÊS
            cargas.Add("13#13#2", 3.0)
            '  9ºFRANCÊS
            cargas.Add("14#13#3", 3.0)
            '  9ºALEMÃO
            cargas.Add("15#13#4", 3.0)
            '  9ºESPANHOL
            cargas.Add("16#13#5", 3.0)
            '  7ºINGLÊS
            cargas.Add("13#13#6", 3.0)
            ' 7ºFRACÊS
            cargas.Add("14#13#7", 3.0)
            '  7ºALEMÃO
            cargas.Add("15#13#8", 3.0)
            '  7ºESPANHOL
            cargas.Add("16#13#9", 3.0)
            ' 9ºHISTÓRIA
            cargas.Add("29#13#10", 3.0)
            ' 9ºGEOGRAFIA
            cargas.Add("30#13#11", 3.0)
            '  9ºMATEMÁTICA
            cargas.Add("5#13#12", 6.0)
            cargas.Add("31#13#13", 3.0)
            cargas.Add("32#13#14", 3.0)
            cargas.Add("33#13#15", 3.0)
            ' Positions 16 (id 34) and 19 (id 37) have load 0.0 for middle number 13, but 2.0 for
            ' 11 and 12.
            cargas.Add("34#13#16", 0.0)
            cargas.Add("20#13#17", 3.0)
            cargas.Add("11#13#18", 1.0)
            '  9ºINVESTIG.AP.MULTI
            cargas.Add("37#13#19", 0.0)
            cargas.Add("12#13#20", 1.0)

            ' The name string equals the one passed with 2 and 5 above. This call instead passes 4
            ' and 1 with bounds 11 to 13, the same numbers as the earlier third-cycle call.
            CriaCurriculoOficialAntesVersao2010100("Despacho Nº 858/2009", "Despacho Nº 858/2009", 4, 1, disciplinas, "", "", 11, 13, cargas)

            ' #############################################################################
            '  DESPACHO NORMATIVO Nº34/2009
            '  E
            '  DESPACHO COMUM - OPORTUNIDADE O. INGRESSO 2009 (2009/2010)
            ' #############################################################################
            disciplinas = "4,1,0#5,2,0#38,3,0#13,4,22#14,5,22#15,6,22#16,7,22#33,8,0#19,9,0#39,10,0#20,11,0#40,12,0#41,13,0"

            ' Thirteen positions at middle number 8 only. The language ids 13 to 16 have 2.0 each,
            ' and id 41 has the largest load, 8.0.
            cargas.Clear()
            'PORTUGUÊS
            cargas.Add("4#8#1", 6.0)
            'MATEMÁTICA
            cargas.Add("5#8#2", 6.0)
            cargas.Add("38#8#3", 4.0)
            'INGLÊS
            cargas.Add("13#8#4", 2.0)
            'FRANCÊS
            cargas.Add("14#8#5", 2.0)
            'ALEMÃO
            cargas.Add("15#8#6", 2.0)
            'ESPANHOL
            cargas.Add("16#8#7", 2.0)
            cargas.Add("33#8#8", 3.0)
            cargas.Add("19#8#9", 3.0)
            cargas.Add("39#8#10", 3.0)
            ' EDUCAÇÃO FÍSICA 
            cargas.Add("20#8#11", 3.0)
            cargas.Add("40#8#12", 2.0)
            ' DISCIPLINAS DE FHTVA
            cargas.Add("41#8#13", 8.0)

            ' The next block rebuilds exactly the same disciplinas and cargas. Its call differs
            ' from this one only in the name strings and in passing 11 where this one passes 6.
            CriaCurriculoOficialAntesVersao2010100("Despacho Normativo Nº34/2009", "Despacho Normativo Nº34/2009", 6, 5, disciplinas, "", "", 8, 8, cargas)

            ' #############################################################################
            '  OPORTUNIDADE II - INGRESSO 2009 (2009/2010)
            ' #############################################################################
            disciplinas = "4,1,0#5,2,0#38,3,0#13,4,22#14,5,22#15,6,22#16,7,22#33,8,0#19,9,0#39,10,0#20,11,0#40,12,0#41,13,0"
            ' Rebuilt from scratch after Clear, entry for entry identical to the previous block.
            cargas.Clear()
            'PORTUGUÊS
            cargas.Add("4#8#1", 6.0)
            'MATEMÁTICA
            cargas.Add("5#8#2", 6.0)
            cargas.Add("38#8#3", 4.0)
            'INGLÊS
            cargas.Add("13#8#4", 2.0)
            'FRANCÊS
            cargas.Add("14#8#5", 2.0)
            'ALEMÃO
            cargas.Add("15#8#6", 2.0)
            'ESPANHOL
            cargas.Add("16#8#7", 2.0)
            cargas.Add("33#8#8", 3.0)
            cargas.Add("19#8#9", 3.0)
            cargas.Add("39#8#10", 3.0)
            ' EDUCAÇÃO FÍSICA 
            cargas.Add("20#8#11", 3.0)
            cargas.Add("40#8#12", 2.0)
            ' DISCIPLINAS DE FHTVA
            cargas.Add("41#8#13", 8.0)

            CriaCurriculoOficialAntesVersao2010100("OP-II 2009", "OP-II 2009", 11, 5, disciplinas, "", "", 8, 8, cargas)

            ' #############################################################################
            '  OPORTUNIDADE III - INGRESSO 2009 (2009/2010)
            ' #############################################################################
            disciplinas = "4,1,0#5,2,0#42,3,0#13,4,22#14,5,22#15,6,22#16,7,22#33,8,0#19,9,0#39,10,0#20,11,0#40,12,0#41,13,0"
            ' Differs from the two blocks above at position 3 (id 42 instead of 38) and in most
            ' loads; for example, ids 4 and 5 have 5.0 instead of 6.0.
            cargas.Clear()
            'PORTUGUÊS
            cargas.Add("4#8#1", 5.0)
            'MATEMÁTICA
            cargas.Add("5#8#2", 5.0)
            'CIÊNCIAS FÍSICAS E NATURAIS
            cargas.Add("42#8#3", 3.0)
            'INGLÊS
            cargas.Add("13#8#4", 3.0)
            'FRANCÊS
            cargas.Add("14#8#5", 3.0)
            'ALEMÃO
            cargas.Add("15#8#6", 3.0)
            'ESPANHOL
            cargas.Add("16#8#7", 3.0)
            cargas.Add("33#8#8", 2.0)
            cargas.Add("19#8#9", 2.0)
            cargas.Add("39#8#10", 2.0)
            ' EDUCAÇÃO FÍSICA 
            cargas.Add("20#8#11", 3.0)
            cargas.Add("40#8#12", 2.0)
            ' DISCIPLINAS DE FHTVA
            cargas.Add("41#8#13", 8.0)

            CriaCurriculoOficialAntesVersao2010100("OP-III 2009", "OP-III 2009", 12, 5, disciplinas, "", "", 8, 8, cargas)

            ' #############################################################################
            '  OPORTUNIDADE PROFISISIONALIZANTE - INGRESSO 2009 (2009/2010)
            ' #############################################################################
            disciplinas = "4,1,0#5,2,0#42,3,0#13,4,22#14,5,22#15,6,22#16,7,22#33,8,0#19,9,0#39,10,0#20,11,0#40,12,0#44,13,0"
            ' Same list as the block above, except that id 44 replaces 41 at position 13. The
            ' single middle number is 10 instead of 8, matching the bounds 10 and 10 passed below.
            cargas.Clear()
            'PORTUGUÊS
            cargas.Add("4#10#1", 5.0)
            'MATEMÁTICA
            cargas.Add("5#10#2", 5.0)
            'CIÊNCIAS FÍSICAS E NATURAIS
            cargas.Add("42#10#3", 3.0)
            'INGLÊS
            cargas.Add("13#10#4", 3.0)
            'FRANCÊS
            cargas.Add("14#10#5", 3.0)
            'ALEMÃO
            cargas.Add("15#10#6", 3.0)
            'ESPANHOL
            cargas.Add("16#10#7", 3.0)
            cargas.Add("33#10#8", 2.0)
            cargas.Add("19#10#9", 2.0)
            cargas.Add("39#10#10", 2.0)
            ' EDUCAÇÃO FÍSICA 
            cargas.Add("20#10#11", 3.0)
            cargas.Add("40#10#12", 2.0)
            ' DISCIPLINAS DE FHTVA
            cargas.Add("44#10#13", 8.0)

            CriaCurriculoOficialAntesVersao2010100("OP-PROF 2009", "OP-PROF 2009", 13, 5, disciplinas, "", "", 10, 10, cargas)

            ' #############################################################################
            '  OPORTUNIDADE III - INGRESSO 2009 (2009/2010) SEM A AREA VOCACIONAL
            ' #############################################################################
            VerificaDisciplinaHistoriaGeografiaOportunidadeIIIProfisionalizante(12)
            VerificaDisciplinaHistoriaGeografiaOportunidadeIIIProfisionalizante(13)
            ' 41 and 44 are the ids that differ at position 13 between those two lists: 41 in the
            ' one passed 12, 44 in the one passed 13.
            VerificaTrocaDisciplina_Vocacional_Profissionalizante_OportProfisionalizante(13, 41, 44)

            ' #############################################################################
            ' CID-DOVE - PORTARIA 229/2008
            ' #############################################################################
            disciplinas = "45,1,0#18,2,0#19,3,0#20,4,0"
            ' Four positions at middle number 8 with loads 12.0, 12.0, 4.0 and 4.0, summing to
            ' 32.0.
            cargas.Clear()
            cargas.Add("45#8#1", 12.0)
            'E.VISUAL
            cargas.Add("18#8#2", 12.0)
            '  EDUCAÇÃO MUSICAL 
            cargas.Add("19#8#3", 4.0)
            'DESPORTOS 
            cargas.Add("20#8#4", 4.0)

            CriaCurriculoOficialAntesVersao2010100("CID-DOV 2009", "CID-DOV 2009", 8, 5, disciplinas, "", "", 8, 8, cargas)

            ' These three tables get their fields right after the tables are requested. Unlike
            ' most fields earlier in the method, every one of these is declared NOT NULL, and none
            ' has a default.
            CriaTabela("M_AlunoEmApoio")
            CriaTabela("P_SumarioApoio")
            CriaTabela("M_SumarioFaltaApoio")

            CriaCampo("FK_Aluno", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("FK_Professor", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("FK_Disciplina", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("FK_Matricula", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("FK_LinhaMatricula", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("Grupo", "M_AlunoEmApoio", "INT NOT NULL")
            CriaCampo("Frequenta", "M_AlunoEmApoio", "BIT NOT NULL")

            CriaCampo("FK_ProfessorAulasApoio", "P_SumarioApoio", "INT NOT NULL")
            CriaCampo("DataSumario", "P_SumarioApoio", "DATETIME NOT NULL")
            CriaCampo("FK_TempoLectivo", "P_SumarioApoio", "INT NOT NULL")
            CriaCampo("NumeroSumario", "P_SumarioApoio", "INT NOT NULL")
            CriaCampo("DescricaoSumario", "P_SumarioApoio", "TEXT NOT NULL")
            CriaCampo("DataGravacao", "P_SumarioApoio", "DATETIME NOT NULL")
            CriaCampo("Grupo", "P_SumarioApoio", "INT NOT NULL")
            CriaCampo("FK_Professor", "P_SumarioApoio", "INT NOT NULL")
            CriaCampo("FK_Disciplina", "P_SumarioApoio", "INT NOT NULL")

            CriaCampo("FK_Aluno", "M_SumarioFaltaApoio", "INT NOT NULL")
            CriaCampo("FK_TipoFalta", "M_SumarioFaltaApoio", "INT NOT NULL")
            CriaCampo("FK_Disciplina", "M_SumarioFaltaApoio", "INT NOT NULL")
            CriaCampo("FK_TempoLectivo", "M_SumarioFaltaApoio", "INT NOT NULL")
            CriaCampo("DataFalta", "M_SumarioFaltaApoio", "DATETIME NOT NULL")
            ' FK_SumarioApoio ties M_SumarioFaltaApoio to P_SumarioApoio by name only; both tables
            ' are requested in the batch above.
            CriaCampo("FK_SumarioApoio", "M_SumarioFaltaApoio", "INT NOT NULL")

            CriaTabela("P_GrupoAulasConjuntas")
            CriaCampo("FK_OfertaProfessor", "P_GrupoAulasConjuntas", "INT NOT NULL")
            CriaCampo("Grupo", "P_GrupoAulasConjuntas", "INT NOT NULL")

            ' Of these three tables, only M_EquipaPedagogicaActas gets a field here,
            ' ActaBloqueada, as BIT NULL.
            CriaTabela("M_EquipaPedagogicaActas")
            CriaTabela("M_EquipaPedagogicaActasOrdemTrabalhos")
            CriaTabela("M_EquipaPedagogicaActasOutrosElementos")
            CriaCampo("ActaBloqueada", "M_EquipaPedagogicaActas", "BIT NULL")

            ' The field goes on a table from the first batch, so, placed here, it still comes
            ' after that CriaTabela.
            CriaCampo("NotaPositiva", "D_TabelaAvaliacaoQuantitativaQualitativa", "BIT NULL")

            CriaTabela("M_AdicaoCurriculoAluno")

            ' Ids 47 to 64 continue the numbering after 46 and are requested after
            ' AlteraSeedTabela set 20000 for PK_Disciplina. Like ids 1 to 46, they are passed
            ' explicitly.
            CriaNovasDisciplinas(47, "Formação Musical", "F.M.", "FM", 1)
            CriaNovasDisciplinas(48, "Prática Instrumental", "P.I.", "PI", 1)
            CriaNovasDisciplinas(49, "Classes de Conjunto", "C.C.", "CC", 1)
            CriaNovasDisciplinas(50, "Iniciação à Prática Vocal", "I.P.V.", "IPV", 1)
            CriaNovasDisciplinas(51, "Prática Vocal", "P.V.", "PV", 1)
            CriaNovasDisciplinas(52, "Técnicas de Dança", "T.D.", "TD", 1)
            CriaNovasDisciplinas(53, "Música", "M.", "M", 1)
            CriaNovasDisciplinas(54, "Expressão Criativa", "E.C.", "EC", 1)
            CriaNovasDisciplinas(55, "Práticas Complementares de Dança", "P.C.D.", "PCD", 1)
            CriaNovasDisciplinas(56, "Instrumento", "I.", "I", 1)
            CriaNovasDisciplinas(57, "Técnicas de Dança Clássica", "T.D.C.", "TDC", 1)
            CriaNovasDisciplinas(58, "Danças Tradicionais", "D.T.", "DT", 1)
            CriaNovasDisciplinas(59, "Expressão Dramática", "E.D.", "ED", 1)
            CriaNovasDisciplinas(60, "Musculação", "M.", "M", 1)
            CriaNovasDisciplinas(61, "Reportório Clássico", "R.C.", "RC", 1)
            CriaNovasDisciplinas(62, "Técnicas de Dança Moderna", "T.D.M", "TDM", 1)
            CriaNovasDisciplinas(63, "Práticas Complementares de Música", "P.C.M", "PCM", 1)
            CriaNovasDisciplinas(64, "Notação e Análise de Movimento", "N.A.M", "NAM", 1)

            ' The only NOT NULL definition in this method that includes DEFAULT 0.
            CriaCampo("NumeroMaximoDiasParaFazerSumario", "D_Configuracao", "INT NOT NULL DEFAULT 0")

            ' Runs last, after D_MotivoNaoSujeitoAvaliacao and the two related M_Matricula fields
            ' have been requested.
            VerificaTabelaNaoSujeitoAvaliacao()

        Catch ex As Exception
            ' Only ex.Message is logged, with a fixed tag, so which step failed has to be worked
            ' out from the message text.
            EscreveLogErro("2010.011", ex.Message)
            Return False
        End Try

        ' Reached only when the Try block completes without an exception.
        Return True
    End Function
#End Region



#End Region ' CÓDIGO PARA COLOCAR AS NOVAS ACTUALIZAÇÕES

End Class
End Namespace
