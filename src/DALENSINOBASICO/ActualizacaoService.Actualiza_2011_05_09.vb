#Region "Imports"

Imports LorroTix.SubSonicHelper

#End Region 'Imports

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Methods"

#Region "2011"

#Region "Maio"

    ''' <summary>
    ''' This upgrade step adds a configuration column, renames two foreign-key columns, creates four
    ''' tables, registers disciplines 184–280, and then builds the secondary courses with codes
    ''' 200–213 that do not exist yet. It returns True only when nothing threw. Nothing in this
    ''' method rolls back what was written before an exception, so a failure halfway leaves the
    ''' earlier courses and tables in place.
    ''' </summary>
    Private Function Actualiza_2011_05_09_16_30_00() As Boolean
        ' A single Try covers every step, so the first exception skips all work after it,
        ' including any courses not yet reached.
        Try

            ' This adds an INT column to D_Configuracao; no value is written to it in this step.
            CriaCampo("NumeroMaximoMinutosParaFazerSumario", "D_Configuracao", "INT")

            ' After these renames, any query that reads or writes FK_Disciplina on A_FichaApoio or
            ' A_CategoriasDificuldades must use Fk_MatrizCurricular instead.
            AlteraNomeCampoNaTabela("A_FichaApoio", "FK_Disciplina", "Fk_MatrizCurricular")
            ' Each rename is its own call, so if this one throws, A_FichaApoio already has
            ' Fk_MatrizCurricular while A_CategoriasDificuldades still has FK_Disciplina. The
            ' Catch then reports the whole step as failed with the two tables in different states.
            AlteraNomeCampoNaTabela("A_CategoriasDificuldades", "FK_Disciplina", "Fk_MatrizCurricular")

            ' CriaTabela gets only a table name, so the columns of each new table are decided
            ' inside that helper and not here. No statement further down in this step reads or
            ' writes C_CorrespondenciaTipoDisciplinasSecundario; it is only created.
            CriaTabela("C_CorrespondenciaTipoDisciplinasSecundario")
            ' This must run before the type lookups below. They query this table by Designacao and
            ' take Rows(0), so every designation they ask for has to be present once the call
            ' returns, including the underscore-prefixed ones the tecnológico courses use.
            CriaTabela("C_TipoDisciplinaSecundario")
            ' Like C_CorrespondenciaTipoDisciplinasSecundario, this table is only created; nothing
            ' else in this method touches C_MatrizExame.
            CriaTabela("C_MatrizExame")
            ' Every option batch that ExecuteSQL sends in the course blocks inserts into
            ' C_OpcaoDisciplinasPorCurso. Creating it here, ahead of all the course blocks, makes
            ' sure it exists before the first batch is sent.
            CriaTabela("C_OpcaoDisciplinasPorCurso")

            ' Holds one batch of INSERT statements per course. Every batch begins with =, so query
            ' never carries statements over from the previous course, and it is never concatenated
            ' while still Nothing.
            Dim query As String
            ' {0} is placed between single quotes exactly as given, so every designation passed to
            ' this format must be free of single quotes.
            Dim queryFormat As String = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
            ' The group ids come through the Misi connection, while every write below goes through
            ' Basico; the ids are carried across only as plain integers. Rows(0)(0) takes the
            ' first column of the first row. A missing designation returns no row, the indexer
            ' throws, and the Catch makes the whole step return False before any course is
            ' created.
            Dim resultID11 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira I")).Tables(0).Rows(0)(0)
            Dim resultID12 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira II")).Tables(0).Rows(0)(0)
            Dim resultID13 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira III")).Tables(0).Rows(0)(0)

            ' The same format variable is reused for the second lookup table. Until the group
            ' query is restored further down, {0} is looked up in C_TipoDisciplinaSecundario on
            ' the Basico connection instead of in GrupoOpcaoDisciplinar on Misi.
            queryFormat = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"
            ' resultID18 is the general type for courses 200–203. Português, Filosofia, discipline
            ' 20 and discipline 9 get it in their distributions, and the first option row of each
            ' of those courses limits how many of them count per year.
            Dim resultID18 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Geral Obrigatoria")).Tables(0).Rows(0)(0)
            ' resultID19 holds this designation only for courses 200–203. It is overwritten with
            ' the "_Geral Língua Estrangeira" id before the tecnológico blocks, so code placed
            ' between the two assignments must keep in mind which value it reads.
            Dim resultID19 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Geral Língua Estrangeira")).Tables(0).Rows(0)(0)
            ' resultID20 is used both as a distribution type (Matemática A in courses 200 and 201)
            ' and as the type of the third option row in each of courses 200–203.
            Dim resultID20 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Especifica Obrigatoria")).Tables(0).Rows(0)(0)
            ' resultID21 types the matrices whose hours sit in the first two slots (6, 6, 0 or 7,
            ' 7, 0). Its option row requires exactly two of them in 10º and 11º and none in 12º.
            Dim resultID21 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Especifica B")).Tables(0).Rows(0)(0)
            ' resultID22 has two roles: it is the Fk_TipoDisciplina of the C option row and the
            ' Fk_TipoDisciplinaConjunto of the D option row.
            Dim resultID22 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Especifica C")).Tables(0).Rows(0)(0)
            ' resultID23 mirrors resultID22: it types the D matrices and is written as the
            ' companion type of the C option row. A missing "Especifica D" row throws here, before
            ' any course is created.
            Dim resultID23 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Especifica D")).Tables(0).Rows(0)(0)
            ' resultID24 is the type given to the matrix of discipline 12 in courses 200–203 and
            ' the type of the last option row in each of those courses.
            Dim resultID24 As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "Orientacao Religiosa")).Tables(0).Rows(0)(0)

            ' Disciplines get fixed ids from 184 to 280 because the matrix calls below refer to
            ' them by number; renumbering one means changing every matrix call that uses it. The
            ' ids below 184 used later (9, 12, 13–16 and 20) are not created in this step and must
            ' already exist. The last argument is 1 for every row in this list.
            CriaNovasDisciplinas(184, "Português", "Port.", "PT", 1)
            ' Unlike the courses, these calls have no existence check. On a second run, whether a
            ' repeated id is skipped, rejected or inserted again depends on CriaNovasDisciplinas;
            ' if it throws, the Catch ends the step before the first course block. Filosofia is
            ' used by every course of this step, at position 14 in courses 200–203 and at position
            ' 10 in the tecnológico courses.
            CriaNovasDisciplinas(185, "Filosofia", "F.", "F", 1)
            ' Discipline 186 is used only by course 200, as one of its three B matrices, with 7,
            ' 7, 0.
            CriaNovasDisciplinas(186, "Física e Química A", "F.Q.A", "FQ.A", 1)
            ' Disciplines 187 and 188 are C matrices in course 200 only, each with 0, 0, 7.
            CriaNovasDisciplinas(187, "Biologia", "Bio", "B.", 1)
            ' Discipline 188 sits at position 23, the last of course 200's four C matrices.
            CriaNovasDisciplinas(188, "Geologia", "Geo", "G.", 1)
            ' Discipline 189 appears in two courses, each time as a B matrix with 6, 6, 0: at
            ' position 19 in course 200 and at position 17 in course 203.
            CriaNovasDisciplinas(189, "Geometria Descritiva A", "Geo. Desc. A", "G.D.A", 1)
            ' Abbreviations are not unique: 185 and 190 both get "F." and "F", so these rows can
            ' only be told apart by id.
            CriaNovasDisciplinas(190, "Física", "F.", "F", 1)
            ' Química is course 200's third C matrix, at position 22.
            CriaNovasDisciplinas(191, "Química", "Q.", "Q", 1)
            ' Disciplines 192 to 196 open the D list in courses 200, 201 and 203. They are D-type
            ' in course 202 as well, at positions 51–55 there.
            CriaNovasDisciplinas(192, "Antropologia", "Antro.", "A.", 1)
            ' Discipline 193 is typed D in every course that uses it, whatever the letter at the
            ' end of its name.
            CriaNovasDisciplinas(193, "Aplicações Informáticas B", "Aplic. Infor. B", "A.I.B", 1)
            ' Discipline 194 is used only as a D matrix with 0, 0, 6, in each of courses 200–203.
            CriaNovasDisciplinas(194, "Ciência Política", "C.P.", "CP", 1)
            ' Discipline 195 follows the same pattern as 194: a D matrix with 0, 0, 6 in each of
            ' courses 200–203.
            CriaNovasDisciplinas(195, "Clássicos da Literatura", "C.Lit.", "C.L.", 1)
            ' Discipline 196 is the last of the five disciplines, 192–196, that all four
            ' científico-humanístico courses list as D-type.
            CriaNovasDisciplinas(196, "Direito", "D.", "D", 1)
            ' Discipline 197 is typed D in courses 200, 202 and 203 but C in course 201. The same
            ' discipline can therefore fall under a different option row depending on the course.
            CriaNovasDisciplinas(197, "Economia C", "Eco. C", "E.C", 1)
            ' Discipline 198 is D-type in courses 200, 201 and 203, and C-type at position 33 in
            ' course 202.
            CriaNovasDisciplinas(198, "Filosofia A", "Fil.A", "F.A", 1)
            ' Discipline 199 is D-type in courses 200 and 203, and C-type in courses 201 and 202.
            CriaNovasDisciplinas(199, "Geografia C", "Geo. C", "G.C", 1)
            ' Discipline id 200 has nothing to do with course code 200. This number goes in the
            ' second argument of the matrix calls, while course codes go only to
            ' VerificaSeCursoExiste and CriaCursoSecundario. Grego is D-type in every course that
            ' uses it.
            CriaNovasDisciplinas(200, "Grego", "G.", "G", 1)
            ' Discipline 201 is the last D matrix before discipline 9 in courses 200, 201 and 203.
            ' In course 202 it is C-type, at position 49.
            CriaNovasDisciplinas(201, "Psicologia B", "Psi. B", "P.B", 1)
            ' Matemática A is the resultID20 matrix of courses 200 and 201, with 6, 6, 6. Several
            ' tecnológico courses use Matemática B (215) at position 13 instead.
            CriaNovasDisciplinas(202, "Matemática A", "Mat. A", "M.A", 1)
            ' This is discipline 203, not course 203. It is used only in course 200, as a B matrix
            ' with 7, 7, 0.
            CriaNovasDisciplinas(203, "Biologia e Geologia", "Bio. Geo.", "B.G.", 1)
            ' Disciplines 204, 205 and 206 are the three B matrices of course 201, each with 6, 6,
            ' 0, at positions 17, 18 and 19.
            CriaNovasDisciplinas(204, "Economia A", "ECON A", "ECON. A", 1)
            ' Geografia A is a B matrix at position 18 in course 201 and again a B matrix at
            ' position 17 in course 202.
            CriaNovasDisciplinas(205, "Geografia A", "GEOG A", "GEOGR. A", 1)
            ' História B is used only in course 201, as its third B matrix.
            CriaNovasDisciplinas(206, "História B", "HIST B", "HIST. B", 1)
            ' Sociologia is C-type in course 201, at position 22, and C-type again at position 50
            ' in course 202.
            CriaNovasDisciplinas(207, "Sociologia", "SOCIO", "SOCIO.", 1)
            ' Discipline 208 is course 202's matrix at position 16, with 18 split as 6, 6, 6.
            CriaNovasDisciplinas(208, "História A", "HIST A", "HIST. A", 1)
            ' Latim A is used only in course 202, as a B matrix with 6, 6, 0 at position 18.
            CriaNovasDisciplinas(209, "Latim A", "LAT A", "LATIM A", 1)
            ' Disciplines 210 and 211 are course 202's last two B matrices, at positions 31 and
            ' 32.
            CriaNovasDisciplinas(210, "Literatura Portuguesa", "LIT P", "LIT.P", 1)
            ' MACS is used twice in this step: as a B matrix in course 202 and as an especifico_B
            ' matrix with 4, 4, 4 in course 204.
            CriaNovasDisciplinas(211, "Matemática Aplicada às Ciências Sociais", "MACS", "MACS", 1)
            ' Latim B is a C matrix in course 202, at position 35.
            CriaNovasDisciplinas(212, "Latim B", "LAT B", "LATIM B", 1)
            ' Discipline 213 is course 202's C matrix at position 48. Its variable is the first
            ' one above the method-level matrizId47.
            CriaNovasDisciplinas(213, "Literaturas de Língua Portuguesa", "LLP", "L.L.P.", 1)
            ' Desenho A is used only at position 16 of course 203.
            CriaNovasDisciplinas(214, "Desenho A", "DES A", "DES. A", 1)
            ' Matemática B is the most widely used of the new disciplines. It is a B matrix in
            ' course 203 and the position-13 matrix of courses 206, 207, 208, 209, 212 and 213.
            CriaNovasDisciplinas(215, "Matemática B", "MAT B", "MAT. B", 1)
            ' Discipline 216 is used only in course 203, as a B matrix at position 19.
            CriaNovasDisciplinas(216, "História da Cultura e das Artes", "HCA", "H.C.A.", 1)
            ' Disciplines 217 to 219 are course 203's three C matrices at positions 20–22, each
            ' with 0, 0, 7.
            CriaNovasDisciplinas(217, "Oficina de Artes", "OA", "O.A.", 1)
            ' Discipline 218 is the middle C matrix of course 203, at position 21.
            CriaNovasDisciplinas(218, "Oficina Multimédia B", "OM B", "O.M. B", 1)
            ' Discipline 219 closes course 203's C set at position 22; its D list starts right
            ' after it.
            CriaNovasDisciplinas(219, "Materiais e Tecnologias", "MT", "M.T.", 1)
            ' TIC sits at position 12 in every tecnológico course, 204–213, with 4, 0, 0. It is
            ' the only matrix in this step whose hours fall in the first slot alone.
            CriaNovasDisciplinas(220, "Tecnologias da Informação e da Comunicação", "TIC", "T.I.C.", 1)
            ' Disciplines 221 and 222 are used only by course 204, at positions 13 and 14, both
            ' typed especifico_A.
            CriaNovasDisciplinas(221, "Geografia B", "GEOGR B", "GEOGR. B", 1)
            ' Ecologia is course 204's position-14 matrix, with 4, 4, 0.
            CriaNovasDisciplinas(222, "Ecologia", "ECOL", "ECOL.", 1)
            ' Disciplines 223 and 224 are course 204's second and third especifico_B matrices, at
            ' positions 16 and 17.
            CriaNovasDisciplinas(223, "Sistemas de Informação Aplicada", "S.I.A.", "S.I.A.", 1)
            ' Discipline 224 is the course 204 matrix whose 12 is split 4, 8, 0.
            CriaNovasDisciplinas(224, "Técnicas de Ordenamento do Território", "T.O.T.", "T.O.T.", 1)
            ' Disciplines 225 and 226 are course 204's two matrices with 240 in the third slot, at
            ' positions 18 and 19.
            CriaNovasDisciplinas(225, "Sistemas de Informação Geográfica", "S.I.G.", "S.I.G.", 1)
            ' Discipline 226 pairs with 225 in course 204. The especifico_BLE option row requires
            ' exactly one of the two in 12º.
            CriaNovasDisciplinas(226, "Espaços Naturais e Educação Ambiental", "ENEA", "ENEA", 1)
            ' Discipline 227 is shared by all ten tecnológico courses. It always has 54 in the
            ' third slot and is always typed especifico_C.
            CriaNovasDisciplinas(227, "Projecto Tecnológico", "P.T.", "P.T.", 1)
            ' Discipline 228 is likewise shared by all ten tecnológico courses, always with 320 in
            ' the third slot and typed especifico_D.
            CriaNovasDisciplinas(228, "Estágio", "ESTÁG", "ESTÁG", 1)
            ' Psicologia A is used in two courses at different positions: 13 in course 205 and 15
            ' in course 206.
            CriaNovasDisciplinas(229, "Psicologia A", "PSIC A", "PSIC. A", 1)
            ' História C is used only in course 205, at position 14.
            CriaNovasDisciplinas(230, "História C", "HIST C", "HIST. C", 1)
            ' Disciplines 231 to 233 are course 205's positions 15 to 17, typed especifico_B.
            CriaNovasDisciplinas(231, "Saúde e Socorrismo", "SS", "S.S.", 1)
            ' Discipline 232 is the second of course 205's especifico_B matrices, with 4, 4, 4.
            CriaNovasDisciplinas(232, "Técnicas de Expressão e Comunicação", "TEC", "T.E.C.", 1)
            ' Discipline 233 is the course 205 matrix whose 12 is split 4, 8, 0.
            CriaNovasDisciplinas(233, "Praticas de Acção Social", "PAS", "P.A.S.", 1)
            ' Disciplines 234 and 235 are course 205's two 240 matrices, at positions 18 and 19.
            CriaNovasDisciplinas(234, "Práticas de Animação Sociocultural", "P Ani S", "P. Ani. S.", 1)
            ' Discipline 235 is course 205's second especifico_BLE matrix.
            CriaNovasDisciplinas(235, "Práticas de Apoio Social", "P Apo S", "P. Apo. S.", 1)
            ' Discipline 236 is used only in course 206, at position 14 with 4, 4, 0.
            CriaNovasDisciplinas(236, "Biologia Humana", "BH", "B.H.", 1)
            ' Disciplines 237 and 238 are course 206's positions 16 and 17.
            CriaNovasDisciplinas(237, "Organização e Desenvolvimento Desportivo", "ODD", "O.D.D.", 1)
            ' Discipline 238 is the course 206 matrix split 4, 8, 0.
            CriaNovasDisciplinas(238, "Práticas Desportivas e Recreativas", "PDR", "P.D.R.", 1)
            ' Disciplines 239 and 240 are course 206's two especifico_BLE matrices.
            CriaNovasDisciplinas(239, "Práticas de Dinamização Desportiva", "PDD", "P.D.D.", 1)
            ' Discipline 240 has the same number as the 240 hours its matrix gets in course 206.
            ' The two values are unrelated, and changing one does not require changing the other.
            CriaNovasDisciplinas(240, "Práticas de Organização Desportiva", "POD", "P.O.D.", 1)
            ' Discipline 241 is the position-14 matrix of courses 207, 208 and 209.
            CriaNovasDisciplinas(241, "Física Química B", "FQ B", "F.Q. B", 1)
            ' Disciplines 242 to 244 are course 207's positions 15–17.
            CriaNovasDisciplinas(242, "Tecnologias de Construção", "TC", "T.C.", 1)
            ' Discipline 243 is the middle especifico_B matrix of course 207, with 4, 4, 4.
            CriaNovasDisciplinas(243, "Desenho de Construção", "DC", "D.C.", 1)
            ' Discipline 244 is the course 207 matrix split 4, 8, 0.
            CriaNovasDisciplinas(244, "Práticas de Construção", "PC", "P.C.", 1)
            ' Disciplines 245 to 247 are the three 240 matrices of course 207, at positions 18–20.
            CriaNovasDisciplinas(245, "Computação Gráfica e Orçamentação", "CGO", "C.G.O.", 1)
            ' Discipline 246 is the second especifico_BLE matrix of course 207.
            CriaNovasDisciplinas(246, "Planeamento e Condução de Obra", "PCO", "P.C.O.", 1)
            ' Discipline 247 is the extra especifico_BLE matrix that gives course 207 one more
            ' matrix than the 22-matrix tecnológico courses.
            CriaNovasDisciplinas(247, "Prevenção e Segurança na Construção", "PSC", "P.S.C.", 1)
            ' Disciplines 248 to 250 are course 208's positions 15–17.
            CriaNovasDisciplinas(248, "Sistemas Analógicos e Digitais", "SAD", "S.A.D.", 1)
            ' Discipline 249 is the second especifico_B matrix of course 208, with 4, 4, 4.
            CriaNovasDisciplinas(249, "Práticas Laboratoriais de Electrotecnia/Electrónica", "PLEE", "P.L.E.E.", 1)
            ' Discipline 250 is the course 208 matrix split 4, 8, 0.
            CriaNovasDisciplinas(250, "Aplicações Tecnológicas de Electrotecnia/Electrónica", "ATEE", "A.T.E.E.", 1)
            ' Disciplines 251 to 253 are course 208's three 240 matrices, which is why course 208
            ' also has 23 matrices.
            CriaNovasDisciplinas(251, "Práticas de Instalações Eléctricas", "PIE", "P.I.E.", 1)
            ' Discipline 252 is the middle one of course 208's three especifico_BLE matrices.
            CriaNovasDisciplinas(252, "Práticas de Electrónica", "P ELEC", "P. ELEC.", 1)
            ' Discipline 253 closes course 208's especifico_BLE set at position 20.
            CriaNovasDisciplinas(253, "Telecomunicações", "TELEC", "TELECT", 1)
            ' Disciplines 254 to 256 are course 209's positions 15–17.
            CriaNovasDisciplinas(254, "Tecnologias Informáticas", "TI", "T.I.", 1)
            ' Discipline 255 has 4, 4, 4 in course 209.
            CriaNovasDisciplinas(255, "Bases de Programação", "BP", "B.P.", 1)
            ' Discipline 256 is the course 209 matrix split 4, 8, 0.
            CriaNovasDisciplinas(256, "Aplicações Informáticas A", "AI A", "A.I. A", 1)
            ' Disciplines 257 and 258 are course 209's two 240 matrices.
            CriaNovasDisciplinas(257, "Técnicas de Gestão de Base de Dados", "TGBD", "T.G.B.D", 1)
            ' Discipline 258 is the second especifico_BLE matrix of course 209.
            CriaNovasDisciplinas(258, "Planeamento, Montagem e Manutenção de Redes e Equipamentos informáticos", "PMMEI", "P.M.M.E.I.", 1)
            ' Disciplines 259 and 260 are used by both courses 210 and 211, at positions 13 and 14
            ' in each.
            CriaNovasDisciplinas(259, "História das Artes", "HA", "H.A.", 1)
            ' Discipline 260 is the position-14 matrix of courses 210 and 211, with 4, 4, 0 in
            ' both.
            CriaNovasDisciplinas(260, "Geometria Descritiva B", "G.D. B", "G.D. B", 1)
            ' Discipline 261 is the position-15 matrix of both courses 210 and 211, typed
            ' especifico_B.
            CriaNovasDisciplinas(261, "Desenho B", "DES B", "DES. B", 1)
            ' Disciplines 262 and 263 are course 210's positions 16 and 17.
            CriaNovasDisciplinas(262, "Tecnologias do Equipamento", "T.EQUI", "T.EQUI.", 1)
            ' Discipline 263 is the course 210 matrix split 4, 8, 0.
            CriaNovasDisciplinas(263, "Oficina de Design de Equipamento", "ODE", "O.D.E.", 1)
            ' Disciplines 264 and 265 are course 210's two 240 matrices.
            CriaNovasDisciplinas(264, "Oficina de Design de Mobiliário", "ODM", "O.D.M.", 1)
            ' Discipline 265 is course 210's second especifico_BLE matrix.
            CriaNovasDisciplinas(265, "Oficina de Design Cerâmico", "ODC", "O.D.C.", 1)
            ' Disciplines 266 and 267 are course 211's positions 16 and 17.
            CriaNovasDisciplinas(266, "Tecnologias do Multimédia", "TM", "T.M.", 1)
            ' Discipline 267 is the course 211 matrix split 4, 8, 0.
            CriaNovasDisciplinas(267, "Oficina de Multimédia A", "OM A", "O.M. A", 1)
            ' Disciplines 268 and 269 are course 211's two 240 matrices.
            CriaNovasDisciplinas(268, "Oficina de Animação e Multimédia", "OAM", "O.A.M.", 1)
            ' 269 repeats the "ODM" abbreviation already given to 264.
            CriaNovasDisciplinas(269, "Oficina de Design Multimédia", "ODM", "O.D.M.", 1)
            ' Discipline 270 is the position-14 matrix of both courses 212 and 213.
            CriaNovasDisciplinas(270, "Economia B", "ECON B", "ECON. B", 1)
            ' Disciplines 271 to 273 are course 212's positions 15–17.
            CriaNovasDisciplinas(271, "Organização e Gestão Empresarial", "OGE", "O.G.E.", 1)
            ' Discipline 272 has 4, 4, 4 in course 212.
            CriaNovasDisciplinas(272, "Contabilidade", "CONT", "CONT.", 1)
            ' Discipline 273 is the course 212 matrix split 4, 8, 0.
            CriaNovasDisciplinas(273, "Técnicas Administrativas", "T.ADM", "T.ADM.", 1)
            ' Disciplines 274 and 275 are course 212's two 240 matrices.
            CriaNovasDisciplinas(274, "Práticas de Contabilidade e Gestão", "PCG", "P.C.G.", 1)
            ' Discipline 275 is course 212's second especifico_BLE matrix.
            CriaNovasDisciplinas(275, "Práticas de Secretariado", "P.SEC", "P.SEC.", 1)
            ' Disciplines 276 to 278 are course 213's positions 15–17.
            CriaNovasDisciplinas(276, "Introdução ao Marketing", "IM", "I.M.", 1)
            ' Discipline 277 has 4, 4, 4 in course 213.
            CriaNovasDisciplinas(277, "Comércio e Distribuição", "CD", "C.D.", 1)
            ' 278 repeats "TC" and "T.C." from 242, and 279 below repeats "TM" and "T.M." from
            ' 266.
            CriaNovasDisciplinas(278, "Técnicas Comerciais", "TC", "T.C.", 1)
            ' Discipline 279 is course 213's first especifico_BLE matrix, at position 18.
            CriaNovasDisciplinas(279, "Técnicas de Marketing", "TM", "T.M.", 1)
            ' 280 is the highest id created here and is course 213's second 240 matrix. A
            ' discipline added to this step needs an id above 280, or every matrix call that
            ' refers to the ids it would take must be renumbered.
            CriaNovasDisciplinas(280, "Técnicas de Vendas", "TV", "T.V.", 1)

            'Curso Científico-Humanístico de Ciências e Tecnologias

            'Geral
            Dim matrizId1 As Integer
            ' All these Integers start at 0. If course 200 already exists its block is skipped and
            ' they stay 0. Course 202 assigns matrizId10 onward before reading them, and no code
            ' outside course 200's block reads matrizId1 to matrizId9.
            Dim matrizId2 As Integer
            Dim matrizId3 As Integer
            Dim matrizId4 As Integer
            Dim matrizId5 As Integer
            ' matrizId6 to matrizId9 hold the four group II general language matrices in course
            ' 200.
            Dim matrizId6 As Integer
            Dim matrizId7 As Integer
            Dim matrizId8 As Integer
            Dim matrizId9 As Integer
            ' matrizId10 to matrizId13 hold group III general language matrices both in course 200
            ' and in course 202, where the same names are assigned again.
            Dim matrizId10 As Integer
            Dim matrizId11 As Integer
            Dim matrizId12 As Integer
            Dim matrizId13 As Integer
            Dim matrizId14 As Integer
            ' matrizId15 holds discipline 20 in course 200 and again in course 202, but with a
            ' matrix number of 8 in the first and 12 in the second.
            Dim matrizId15 As Integer
            ' matrizId16 holds Matemática A in course 200 and História A in course 202.
            Dim matrizId16 As Integer
            'Específica
            Dim matrizId17 As Integer
            ' From here on the variables are also used by course 202's block, where the same name
            ' often holds a matrix of another type. For example, matrizId20 is a C matrix (187) in
            ' course 200 and a B language matrix in course 202.
            Dim matrizId18 As Integer
            Dim matrizId19 As Integer
            Dim matrizId20 As Integer
            Dim matrizId21 As Integer
            Dim matrizId22 As Integer
            Dim matrizId23 As Integer
            Dim matrizId24 As Integer
            Dim matrizId25 As Integer
            ' matrizId24 to matrizId32 are D-type in course 200. In course 202 the same names hold
            ' B language matrices up to matrizId30, and the B matrices 210 and 211 in matrizId31
            ' and matrizId32.
            Dim matrizId26 As Integer
            Dim matrizId27 As Integer
            Dim matrizId28 As Integer
            Dim matrizId29 As Integer
            Dim matrizId30 As Integer
            Dim matrizId31 As Integer
            Dim matrizId32 As Integer
            Dim matrizId33 As Integer
            Dim matrizId34 As Integer
            ' matrizId33 to matrizId44 hold D-type matrices in course 200 and C-type matrices in
            ' course 202.
            Dim matrizId35 As Integer
            Dim matrizId36 As Integer
            Dim matrizId37 As Integer
            Dim matrizId38 As Integer
            Dim matrizId39 As Integer
            Dim matrizId40 As Integer
            Dim matrizId41 As Integer
            Dim matrizId42 As Integer
            Dim matrizId43 As Integer
            Dim matrizId44 As Integer
            ' matrizId45 is discipline 201 (D) in course 200 and a group III C language matrix in
            ' course 202.
            Dim matrizId45 As Integer
            ' matrizId46 is discipline 9 in course 200 and a C language matrix in course 202.
            Dim matrizId46 As Integer
            ' matrizId47 is the religion matrix in course 200 but a C language matrix in course
            ' 202, so the same variable carries a different type in each block.
            Dim matrizId47 As Integer

            ' The code 200 tested here is the same literal passed as the last argument of
            ' CriaCursoSecundario below; keep the two equal so the check looks for the course this
            ' block creates. The check covers the course alone. When it finds the course, the
            ' matrices, distributions and option rows of this block are skipped too, even if an
            ' earlier run stopped before writing them.
            If VerificaSeCursoExiste(200) = False Then

                ' Every row below links to the returned idCurso, not to the code 200; the option
                ' inserts concatenate idCurso into Fk_Curso.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Ciências e Tecnologias", "DEC. LEI 272/2007", 200)

                ' The arguments as used throughout this file are the course, the discipline id, a
                ' running position, a component label, a number, and a language group id that is 0
                ' when the discipline is not tied to a group. For Português the number 12 equals
                ' the 4 + 4 + 4 given to its distribution further down. Most matrices in this file
                ' follow the same pattern, where the fifth argument equals the sum of the three
                ' distribution numbers.
                matrizId1 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Disciplines 13–16 are each listed once per language group, first group I, then
                ' II, then III, giving 4 × 3 = 12 matrix rows at positions 2–13. Only the group id
                ' tells apart the three rows for the same discipline.
                matrizId2 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Within a group the position goes up by one per discipline, from 13 to 16; here
                ' group I, discipline 14 is at position 3.
                matrizId3 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Each of these calls returns its own matrix id, which the matching distribution
                ' further down uses.
                matrizId4 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                matrizId5 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6. The general language positions follow 2 + 4 ×
                ' (group − 1) + (discipline − 13). For example, group II with discipline 13 gives
                ' 2 + 4 + 0 = 6, and group III with discipline 16 gives 2 + 8 + 3 = 13.
                matrizId6 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                matrizId7 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                matrizId8 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes group II; group III follows from position 10.
                matrizId9 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Group III starts at 2 + 4 × 2 + 0 = 10. resultID13 is used only in courses
                ' 200–203.
                matrizId10 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 10, "Geral", 8, resultID13)
                matrizId11 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 11, "Geral", 8, resultID13)
                matrizId12 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 12, "Geral", 8, resultID13)
                ' Position 13 is the last general language row; Filosofia follows at position 14.
                matrizId13 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 13, "Geral", 8, resultID13)
                ' Filosofia (185) and discipline 20 close the general component with 8 each,
                ' matching the 4 + 4 + 0 of their distributions.
                matrizId14 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 14, "Geral", 8, 0)
                ' Discipline 20 is one of the ids below 184 that must already exist. It is the
                ' last general matrix of course 200.
                matrizId15 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 15, "Geral", 8, 0)
                ' From here on the label is "Específica". Matemática A (202) has 18 = 6 + 6 + 6
                ' and is the only matrix typed resultID20 (Especifica Obrigatoria) in this course.
                matrizId16 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 202, 16, "Específica", 18, 0)
                ' These are the three matrices typed Especifica B: 14 = 7 + 7 + 0 for 186 and 203,
                ' and 12 = 6 + 6 + 0 for 189.
                matrizId17 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 186, 17, "Específica", 14, 0)
                ' Here 203 is the discipline Biologia e Geologia, not the course code.
                matrizId18 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 203, 18, "Específica", 14, 0)
                ' Discipline 189 gets 12 where 186 and 203 get 14, so the B matrices of one course
                ' need not share a total.
                matrizId19 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 189, 19, "Específica", 12, 0)
                ' These are the four C-type matrices (187, 190, 191 and 188), each with 7 placed
                ' entirely in the third distribution slot as 0, 0, 7.
                matrizId20 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 187, 20, "Específica", 7, 0)
                ' Física (190) is the second C matrix, at position 21.
                matrizId21 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 190, 21, "Específica", 7, 0)
                ' Química (191) is the third C matrix, at position 22.
                matrizId22 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 191, 22, "Específica", 7, 0)
                ' Geologia (188) closes the C set at position 23; the D list starts at position
                ' 24.
                matrizId23 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 188, 23, "Específica", 7, 0)
                ' The matrices from here to position 45 are D-type with 6 = 0 + 0 + 6. They
                ' include a second set of the twelve language rows at positions 33–44.
                matrizId24 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 192, 24, "Específica", 6, 0)
                ' Each D matrix here has the same 6 and the same position-plus-one pattern, from
                ' 24 for 192 to 32 for discipline 200.
                matrizId25 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 193, 25, "Específica", 6, 0)
                matrizId26 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 194, 26, "Específica", 6, 0)
                matrizId27 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 195, 27, "Específica", 6, 0)
                matrizId28 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 196, 28, "Específica", 6, 0)
                ' Discipline 197 is D-type in this course; in course 201 it is typed C.
                matrizId29 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 197, 29, "Específica", 6, 0)
                matrizId30 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 198, 30, "Específica", 6, 0)
                matrizId31 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 199, 31, "Específica", 6, 0)
                ' Grego (discipline 200) at position 32 is the last single D discipline before the
                ' Específica language rows.
                matrizId32 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 200, 32, "Específica", 6, 0)
                ' These are the same discipline and group pairs as positions 2–13, now as separate
                ' matrices under "Específica"; each gets its own id and its own distribution.
                matrizId33 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 33, "Específica", 6, resultID11)
                matrizId34 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 34, "Específica", 6, resultID11)
                matrizId35 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 35, "Específica", 6, resultID11)
                matrizId36 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 36, "Específica", 6, resultID11)
                ' Group II's Específica rows start at 33 + 4 + 0 = 37.
                matrizId37 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 37, "Específica", 6, resultID12)
                matrizId38 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 38, "Específica", 6, resultID12)
                matrizId39 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 39, "Específica", 6, resultID12)
                matrizId40 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 40, "Específica", 5, resultID12)
                ' Group III's Específica rows start at 33 + 8 + 0 = 41.
                matrizId41 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 41, "Específica", 6, resultID13)
                matrizId42 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 42, "Específica", 6, resultID13)
                matrizId43 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 43, "Específica", 6, resultID13)
                matrizId44 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 44, "Específica", 6, resultID13)
                ' Discipline 201 at position 45 is the last D matrix of course 200.
                matrizId45 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 201, 45, "Específica", 6, 0)
                ' Discipline 9 has 4 = 0 + 0 + 4. Its distribution types it resultID18, so it
                ' counts toward the general option row and not toward the specific ones.
                matrizId46 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 9, 46, "Específica", 4, 0)
                ' Discipline 12 has 6 = 2 + 2 + 2 and is the only matrix of the religion type.
                matrizId47 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 47, "Específica", 6, 0)

                'Geral 
                CriaDistribuicaoSec(matrizId1, True, resultID18, 4, 4, 4)

                ' All twelve language matrices share resultID19 and 4, 4, 0. The zero third slot
                ' matches the 0 minimum and 0 maximum for 12º in the language option row.
                CriaDistribuicaoSec(matrizId2, False, resultID19, 4, 4, 0)
                ' The first argument is the id returned by the matrix call, not the position, so
                ' each distribution lands on the matrix created in this run of the block.
                CriaDistribuicaoSec(matrizId3, False, resultID19, 4, 4, 0)
                ' The general language distributions repeat the same values for every group, so
                ' these 4, 4, 0 rows cannot be told apart by their hours, only by matrix id.
                CriaDistribuicaoSec(matrizId4, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId5, False, resultID19, 4, 4, 0)
                ' This distribution belongs to group II, discipline 13 (position 6).
                CriaDistribuicaoSec(matrizId6, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId7, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId8, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId9, False, resultID19, 4, 4, 0)
                ' This distribution belongs to group III, discipline 13 (position 10).
                CriaDistribuicaoSec(matrizId10, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId11, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId12, False, resultID19, 4, 4, 0)
                ' This is the last of the twelve resultID19 distributions; the 4 + 4 + 0 = 8
                ' matches the matrix number given to each language row.
                CriaDistribuicaoSec(matrizId13, False, resultID19, 4, 4, 0)

                ' Filosofia and discipline 20 are typed resultID18 together with Português, which
                ' makes the three general matrices counted for 10º and 11º in the first option
                ' row.
                CriaDistribuicaoSec(matrizId14, False, resultID18, 4, 4, 0)
                ' Discipline 20's 4, 4, 0 agrees with its matrix number of 8 in this course. In
                ' courses 201–203 it gets 12 and 4, 4, 4.
                CriaDistribuicaoSec(matrizId15, False, resultID18, 4, 4, 0)

                ' Específica
                CriaDistribuicaoSec(matrizId16, True, resultID20, 6, 6, 6)
                ' The Especifica B matrices carry their hours in the first two slots and 0 in the
                ' third.
                CriaDistribuicaoSec(matrizId17, True, resultID21, 7, 7, 0)
                ' True is passed only in courses 200–203, and only for Português, the position-16
                ' matrix and the B matrices. The tecnológico courses pass False everywhere,
                ' including for Português.
                CriaDistribuicaoSec(matrizId18, True, resultID21, 7, 7, 0)
                ' Discipline 189's 6 + 6 + 0 = 12 matches its matrix number, while 186 and 203
                ' above total 14.
                CriaDistribuicaoSec(matrizId19, True, resultID21, 6, 6, 0)
                ' The C-type matrices use only the third slot, in line with the option rows, which
                ' allow C and D choices only in 12º.
                CriaDistribuicaoSec(matrizId20, False, resultID22, 0, 0, 7)
                ' The four C distributions each give 7, matching the matrix number of 7 passed for
                ' 187, 190, 191 and 188.
                CriaDistribuicaoSec(matrizId21, False, resultID22, 0, 0, 7)
                CriaDistribuicaoSec(matrizId22, False, resultID22, 0, 0, 7)
                ' This is the last C distribution (Geologia); the C option row allows one to two
                ' of these four in 12º.
                CriaDistribuicaoSec(matrizId23, False, resultID22, 0, 0, 7)
                ' The D-type matrices run from 24 to 45, each with 0, 0, 6.
                CriaDistribuicaoSec(matrizId24, False, resultID23, 0, 0, 6)
                ' The D distributions follow in matrix order from position 24 (Antropologia).
                CriaDistribuicaoSec(matrizId25, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId26, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId27, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId28, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId29, False, resultID23, 0, 0, 6)
                ' Discipline 198 is at position 30 here.
                CriaDistribuicaoSec(matrizId30, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId31, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId32, False, resultID23, 0, 0, 6)
                ' From matrizId33 the D distributions cover the Específica language rows.
                CriaDistribuicaoSec(matrizId33, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId34, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId35, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId36, False, resultID23, 0, 0, 6)
                ' This is group II, discipline 13 at position 37, as a D matrix.
                CriaDistribuicaoSec(matrizId37, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId38, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId39, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId40, False, resultID23, 0, 0, 6)
                ' This is group III, discipline 13 at position 41, as a D matrix.
                CriaDistribuicaoSec(matrizId41, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId42, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId43, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId44, False, resultID23, 0, 0, 6)
                ' Discipline 201 at position 45 is the last D distribution; the D option row
                ' allows at most one of the 22 in 12º.
                CriaDistribuicaoSec(matrizId45, False, resultID23, 0, 0, 6)
                ' Discipline 9's matrix counts as resultID18 and, next to Português, is the second
                ' general matrix with a third-slot value.
                CriaDistribuicaoSec(matrizId46, False, resultID18, 0, 0, 4)
                ' The religion matrix spans all three slots, and its option row lets it be chosen
                ' 0 or 1 times in each year.
                CriaDistribuicaoSec(matrizId47, False, resultID24, 2, 2, 2)


                ' In the option rows, the six numbers after Fk_TipoDisciplinaConjunto are the
                ' minimum and maximum for 10º, then 11º, then 12º. Worked check for this course:
                ' the resultID18 matrices with a first-slot value are 1, 14 and 15 (3), and those
                ' with a third-slot value are 1 and 46 (2), giving the 3, 3, 3, 3, 2, 2 written
                ' here.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID18 & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Exactly one of the twelve language matrices in 10º and in 11º (minimum equals
                ' maximum equals 1), and none in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One Especifica Obrigatoria matrix in each year; only matrix 16 has that type.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID20 & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Exactly two of the three B matrices (17, 18 and 19) in 10º and 11º; the 0, 0 for
                ' 12º matches their empty third slot.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID21 & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Only the C and D rows fill Fk_TipoDisciplinaConjunto: the C row names the D type
                ' and the D row names the C type, and every other row writes 0 there. For 12º the
                ' C row allows 1 to 2 and the D row 0 to 1, and neither allows anything in 10º or
                ' 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID22 & "," & resultID23 & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This is the counterpart of the row above, with the two type ids swapped. It
                ' allows nothing in 10º and 11º and at most one in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID23 & "," & resultID22 & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Religion row: Fk_TipoDisciplinaConjunto is 0, then the minimum is 0 and the
                ' maximum 1 for each year, so it is never required. The extra space in ",0 ," does
                ' not change the values.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID24 & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The batch holds seven INSERTs, each ending in "; ", and goes to the Basico
                ' connection in one call. The course, matrices and distributions were written by
                ' earlier separate calls. If this call throws, the course exists without option
                ' rows, and on the next run VerificaSeCursoExiste(200) skips the whole block.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Course 201's block runs whether or not course 200's did; the only things they share
            ' are the lookups made at the start of the Try and the query variable.
            If VerificaSeCursoExiste(201) = False Then

                ' The returned idCurso belongs to this If block only; each course block declares
                ' its own idCurso, and these do not clash.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Ciências Socioeconómicas", "DEC. LEI 272/2007", 201)

                ' Local names matrizId001 and onward keep this block apart from the method-level
                ' matrizId1 and onward. Português again has 12 = 4 + 4 + 4.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' These are the same 4 × 3 = 12 language rows at positions 2–13 as in course 200.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3, with the same 8 as in course 200.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6, as in course 200.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Group III starts at position 10, as in course 200.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 10, "Geral", 8, resultID13)
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 11, "Geral", 8, resultID13)
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 12, "Geral", 8, resultID13)
                ' Position 13 closes the general language rows; the formula 2 + 4 × (group − 1) +
                ' (discipline − 13) gives 2 + 8 + 3 = 13.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 13, "Geral", 8, resultID13)
                ' Filosofia again has 8, matching its 4, 4, 0 distribution.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 14, "Geral", 8, 0)
                ' Discipline 20 has 12 here, where course 200 gives it 8; this matches the 4, 4, 4
                ' in its distribution.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 15, "Geral", 12, 0)
                ' Matemática A again has 18 = 6 + 6 + 6.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 202, 16, "Específica", 18, 0)
                ' Three B matrices, Economia A, Geografia A and História B, each with 12 = 6 + 6 +
                ' 0.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 204, 17, "Específica", 12, 0)
                ' Geografia A at position 18 is the second B matrix.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 205, 18, "Específica", 12, 0)
                ' História B at position 19 closes the B set; the C matrices start at position 20.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 206, 19, "Específica", 12, 0)
                ' In this course the C-type matrices are 197, 199 and 207, each with 6 in the
                ' third slot.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 197, 20, "Específica", 6, 0)
                ' Geografia C (199) is C-type here, while course 200 types it D.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 199, 21, "Específica", 6, 0)
                ' Sociologia (207) at position 22 is the last C matrix.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 207, 22, "Específica", 6, 0)
                ' The D-type matrices run from position 23 to 42, including the language rows at
                ' 30–41.
                Dim matrizId023 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 192, 23, "Específica", 6, 0)
                ' Discipline 193 is the second D matrix, at position 24.
                Dim matrizId024 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 193, 24, "Específica", 6, 0)
                Dim matrizId025 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 194, 25, "Específica", 6, 0)
                Dim matrizId026 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 195, 26, "Específica", 6, 0)
                ' Discipline 196 is the fifth D matrix, at position 27.
                Dim matrizId027 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 196, 27, "Específica", 6, 0)
                ' The D list goes from 196 to 198 because 197 is already typed C in this course.
                Dim matrizId028 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 198, 28, "Específica", 6, 0)
                ' Grego (discipline 200) at position 29 is the last single D discipline before the
                ' language rows.
                Dim matrizId029 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 200, 29, "Específica", 6, 0)
                ' The D language positions here follow 30 + 4 × (group − 1) + (discipline − 13),
                ' three lower than in course 200 because 197 and 199 are not in this course's D
                ' list.
                Dim matrizId030 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 30, "Específica", 6, resultID11)
                Dim matrizId031 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 31, "Específica", 6, resultID11)
                Dim matrizId032 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 32, "Específica", 6, resultID11)
                Dim matrizId033 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 33, "Específica", 6, resultID11)
                ' Group II starts at 30 + 4 + 0 = 34.
                Dim matrizId034 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 34, "Específica", 6, resultID12)
                Dim matrizId035 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 35, "Específica", 6, resultID12)
                Dim matrizId036 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 36, "Específica", 6, resultID12)
                Dim matrizId037 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 37, "Específica", 6, resultID12)
                ' Group III starts at 30 + 8 + 0 = 38.
                Dim matrizId038 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 38, "Específica", 6, resultID13)
                Dim matrizId039 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 39, "Específica", 6, resultID13)
                Dim matrizId040 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 40, "Específica", 6, resultID13)
                ' Group III, discipline 16: 30 + 8 + 3 = 41, the last D language row.
                Dim matrizId041 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 41, "Específica", 6, resultID13)
                ' Discipline 201 at position 42 is the last D matrix.
                Dim matrizId042 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 201, 42, "Específica", 6, 0)
                ' Discipline 9 and the religion discipline 12 come at the end, as in course 200.
                Dim matrizId043 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 9, 43, "Específica", 4, 0)
                ' The religion matrix sits at position 44, one after discipline 9.
                Dim matrizId044 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 44, "Específica", 6, 0)

                'Geral 
                CriaDistribuicaoSec(matrizId001, True, resultID18, 4, 4, 4)

                ' The twelve general language matrices use resultID19 and 4, 4, 0.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' The general language distributions of this course are typed with the resultID19
                ' value loaded at the start of the Try.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' This is group II, discipline 14 at position 7.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId010, False, resultID19, 4, 4, 0)
                ' This is group III, discipline 14 at position 11.
                CriaDistribuicaoSec(matrizId011, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId012, False, resultID19, 4, 4, 0)
                ' This is the last general language distribution; the language option row requires
                ' exactly one of the twelve in 10º and 11º.
                CriaDistribuicaoSec(matrizId013, False, resultID19, 4, 4, 0)

                ' Filosofia's 4, 4, 0 gives 8.
                CriaDistribuicaoSec(matrizId014, False, resultID18, 4, 4, 0)
                ' Discipline 20's 4, 4, 4 gives 12, matching its matrix number in this course.
                CriaDistribuicaoSec(matrizId015, False, resultID18, 4, 4, 4)

                ' Específica
                CriaDistribuicaoSec(matrizId016, True, resultID20, 6, 6, 6)

                ' Three B matrices with 6, 6, 0; the option row requires exactly two of them.
                CriaDistribuicaoSec(matrizId017, True, resultID21, 6, 6, 0)
                ' Geografia A, 6 + 6 + 0 = 12.
                CriaDistribuicaoSec(matrizId018, True, resultID21, 6, 6, 0)
                ' História B, the third B matrix, with the same 12.
                CriaDistribuicaoSec(matrizId019, True, resultID21, 6, 6, 0)

                ' C-type, third slot only.
                CriaDistribuicaoSec(matrizId020, False, resultID22, 0, 0, 6)
                ' Geografia C as a C matrix, 0 + 0 + 6.
                CriaDistribuicaoSec(matrizId021, False, resultID22, 0, 0, 6)
                ' Sociologia closes the three C distributions.
                CriaDistribuicaoSec(matrizId022, False, resultID22, 0, 0, 6)

                ' Twenty D-type matrices, 023 to 042, each with 0, 0, 6.
                CriaDistribuicaoSec(matrizId023, False, resultID23, 0, 0, 6)
                ' The twenty D distributions are identical apart from the matrix id.
                CriaDistribuicaoSec(matrizId024, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId025, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId026, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId027, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId028, False, resultID23, 0, 0, 6)
                ' Grego (discipline 200) at position 29.
                CriaDistribuicaoSec(matrizId029, False, resultID23, 0, 0, 6)
                ' The D language distributions start here, at position 30.
                CriaDistribuicaoSec(matrizId030, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId031, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId032, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId033, False, resultID23, 0, 0, 6)
                ' This is group II, discipline 13 at position 34.
                CriaDistribuicaoSec(matrizId034, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId035, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId036, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId037, False, resultID23, 0, 0, 6)
                ' This is group III, discipline 13 at position 38.
                CriaDistribuicaoSec(matrizId038, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId039, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId040, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId041, False, resultID23, 0, 0, 6)
                ' Discipline 201, the twentieth D matrix.
                CriaDistribuicaoSec(matrizId042, False, resultID23, 0, 0, 6)
                ' Discipline 9 is typed resultID18 here too.
                CriaDistribuicaoSec(matrizId043, False, resultID18, 0, 0, 4)
                ' The religion distribution, 2 + 2 + 2 = 6, matches the religion matrix's number
                ' of 6.
                CriaDistribuicaoSec(matrizId044, False, resultID24, 2, 2, 2)

                ' The batch starts with = rather than &=, which discards course 200's statements
                ' still held in query. With &= those inserts would be sent a second time together
                ' with this course's rows.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID18 & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of the twelve language matrices in 10º and 11º, none in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Matrix 016 (Matemática A) is the only one typed resultID20.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID20 & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Exactly two of the three B matrices 017–019 in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID21 & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The C row is linked to D and allows 1 to 2 of the three C matrices 020–022 in
                ' 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID22 & "," & resultID23 & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The D row is linked to C and allows at most one of the twenty D matrices in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID23 & "," & resultID22 & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row uses the same 0/1 limits for every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID24 & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch after its matrices and
                ' distributions exist.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 202 is checked here and passed again to CriaCursoSecundario; the two must stay
            ' equal.
            If VerificaSeCursoExiste(202) = False Then

                ' Course 202's rows are linked through this idCurso. The name lives only inside
                ' this If block, so it does not clash with the idCurso of courses 200 and 201.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Línguas e Humanidades", "DEC. LEI 272/2007", 202)

                ' Positions 1–9 get new local names, matrizId01 to matrizId09. From position 10
                ' on, this block writes into the method-level matrizId10 to matrizId47 that were
                ' declared for course 200. All of 10–47 are reassigned below before the
                ' distributions read them, so none still holds a course 200 id when it is used
                ' here.
                Dim matrizId01 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId02 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' The local names follow call order, not position: matrizId03 holds discipline 15
                ' at position 4 and matrizId04 holds discipline 14 at position 3. Both later get
                ' the same 4, 4, 0, so the rows written are the same either way.
                Dim matrizId03 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Discipline 14 at position 3, stored in matrizId04.
                Dim matrizId04 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId05 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId06 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                Dim matrizId07 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                Dim matrizId08 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes group II; the next row goes into the method-level matrizId10.
                Dim matrizId09 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' This is the method-level variable; whatever course 200 left in it is overwritten
                ' here.
                matrizId10 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 10, "Geral", 8, resultID13)
                ' Group III, discipline 14 at position 11.
                matrizId11 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 11, "Geral", 8, resultID13)
                ' Group III, discipline 15 at position 12.
                matrizId12 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 12, "Geral", 8, resultID13)
                ' Position 13 closes the general language rows.
                matrizId13 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 13, "Geral", 8, resultID13)
                ' Filosofia at position 14, as in courses 200 and 201.
                matrizId14 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 14, "Geral", 8, 0)
                ' Discipline 20 has 12, matching its 4, 4, 4 distribution.
                matrizId15 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 15, "Geral", 12, 0)
                ' História A (208) has 18 = 6 + 6 + 6.
                matrizId16 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 208, 16, "Específica", 18, 0)
                ' Geografia A and Latim A have 12 = 6 + 6 + 0 and are typed B.
                matrizId17 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 205, 17, "Específica", 12, 0)
                ' Latim A at position 18.
                matrizId18 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 209, 18, "Específica", 12, 0)
                ' The language disciplines appear here as B-type matrices with 14 = 7 + 7 + 0,
                ' twelve rows at positions 19–30.
                matrizId19 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 19, "Específica", 14, resultID11)
                ' The B language positions follow 19 + 4 × (group − 1) + (discipline − 13); group
                ' I, discipline 14 gives 20.
                matrizId20 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 20, "Específica", 14, resultID11)
                matrizId21 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 21, "Específica", 14, resultID11)
                matrizId22 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 22, "Específica", 14, resultID11)
                ' Group II, discipline 13: 19 + 4 + 0 = 23.
                matrizId23 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 23, "Específica", 14, resultID12)
                matrizId24 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 24, "Específica", 14, resultID12)
                matrizId25 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 25, "Específica", 14, resultID12)
                matrizId26 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 26, "Específica", 14, resultID12)
                ' Group III, discipline 13: 19 + 8 + 0 = 27.
                matrizId27 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 27, "Específica", 14, resultID13)
                matrizId28 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 28, "Específica", 14, resultID13)
                matrizId29 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 29, "Específica", 14, resultID13)
                ' Group III, discipline 16: 19 + 8 + 3 = 30, the last B language row.
                matrizId30 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 30, "Específica", 14, resultID13)
                ' Literatura Portuguesa and MACS have 12 = 6 + 6 + 0 and are also typed B.
                matrizId31 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 210, 31, "Específica", 12, 0)
                ' MACS at position 32 is the last B matrix of this course.
                matrizId32 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 211, 32, "Específica", 12, 0)
                ' The C-type matrices start at position 33; there are 18 of them, from 33 to 50,
                ' each 0, 0, 6.
                matrizId33 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 198, 33, "Específica", 6, 0)
                ' Geografia C at position 34 is C-type, as in course 201.
                matrizId34 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 199, 34, "Específica", 6, 0)
                ' Latim B at position 35 is the last single C discipline before the C language
                ' rows.
                matrizId35 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 212, 35, "Específica", 6, 0)
                ' This is the third appearance of the twelve language pairs in this course, now as
                ' C-type matrices.
                matrizId36 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 36, "Específica", 6, resultID11)
                ' The C language positions follow 36 + 4 × (group − 1) + (discipline − 13); group
                ' I, discipline 14 gives 37.
                matrizId37 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 37, "Específica", 6, resultID11)
                matrizId38 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 38, "Específica", 6, resultID11)
                matrizId39 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 39, "Específica", 6, resultID11)
                ' Group II, discipline 13: 36 + 4 + 0 = 40.
                matrizId40 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 40, "Específica", 6, resultID12)
                matrizId41 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 41, "Específica", 6, resultID12)
                matrizId42 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 42, "Específica", 6, resultID12)
                matrizId43 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 43, "Específica", 6, resultID12)
                ' Group III, discipline 13: 36 + 8 + 0 = 44.
                matrizId44 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 44, "Específica", 6, resultID13)
                matrizId45 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 45, "Específica", 6, resultID13)
                matrizId46 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 46, "Específica", 6, resultID13)
                ' Group III, discipline 16: 36 + 8 + 3 = 47, which also fills the last
                ' method-level variable.
                matrizId47 = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 47, "Específica", 6, resultID13)
                ' The method-level variables stop at matrizId47, so positions 48–59 are declared
                ' here.
                Dim matrizId48 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 213, 48, "Específica", 6, 0)
                ' Discipline 201 at position 49 is C-type in this course.
                Dim matrizId49 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 201, 49, "Específica", 6, 0)
                ' From position 51 (192) to 57 the matrices are D-type.
                Dim matrizId50 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 207, 50, "Específica", 6, 0)
                ' Antropologia at position 51 opens the D set.
                Dim matrizId51 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 192, 51, "Específica", 6, 0)
                Dim matrizId52 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 193, 52, "Específica", 6, 0)
                Dim matrizId53 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 194, 53, "Específica", 6, 0)
                ' Discipline 195 at position 54.
                Dim matrizId54 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 195, 54, "Específica", 6, 0)
                Dim matrizId55 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 196, 55, "Específica", 6, 0)
                ' Discipline 197 at position 56 is D-type here, while course 201 types it C.
                Dim matrizId56 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 197, 56, "Específica", 6, 0)
                ' Grego (discipline 200) at position 57 is the last D matrix.
                Dim matrizId57 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 200, 57, "Específica", 6, 0)
                ' Discipline 9 and the religion discipline 12 sit at positions 58 and 59.
                Dim matrizId58 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 9, 58, "Específica", 4, 0)
                ' The religion matrix at position 59 is the last matrix of this course.
                Dim matrizId59 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 59, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId01, True, resultID18, 4, 4, 4)

                ' The twelve general language matrices use resultID19 and 4, 4, 0.
                CriaDistribuicaoSec(matrizId02, False, resultID19, 4, 4, 0)
                ' This distribution goes to matrizId03, which holds discipline 15 at position 4.
                CriaDistribuicaoSec(matrizId03, False, resultID19, 4, 4, 0)
                ' This distribution goes to matrizId04, which holds discipline 14 at position 3.
                CriaDistribuicaoSec(matrizId04, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId05, False, resultID19, 4, 4, 0)
                ' This is group II, discipline 13.
                CriaDistribuicaoSec(matrizId06, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId07, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId08, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId09, False, resultID19, 4, 4, 0)
                ' From here the distributions read the method-level matrizId10 onward, which this
                ' block has just assigned.
                CriaDistribuicaoSec(matrizId10, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId11, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId12, False, resultID19, 4, 4, 0)
                ' This is the last resultID19 distribution of this course; the twelve language
                ' rows typed resultID21 further down do not count toward this type.
                CriaDistribuicaoSec(matrizId13, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId14, False, resultID18, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId15, False, resultID18, 4, 4, 4)

                ' Específica
                CriaDistribuicaoSec(matrizId16, True, resultID18, 6, 6, 6)

                ' Geografia A and Latim A are B-type with 6, 6, 0.
                CriaDistribuicaoSec(matrizId17, True, resultID21, 6, 6, 0)
                ' Latim A, 6 + 6 + 0 = 12.
                CriaDistribuicaoSec(matrizId18, True, resultID21, 6, 6, 0)

                ' The twelve specific language matrices are B-type with 7, 7, 0, which is 14 each.
                CriaDistribuicaoSec(matrizId19, True, resultID21, 7, 7, 0)
                ' Group I, discipline 14 as a B matrix, 7 + 7 + 0 = 14.
                CriaDistribuicaoSec(matrizId20, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId21, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId22, True, resultID21, 7, 7, 0)
                ' Group II, discipline 13 as a B matrix.
                CriaDistribuicaoSec(matrizId23, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId24, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId25, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId26, True, resultID21, 7, 7, 0)
                ' Group III, discipline 13 as a B matrix.
                CriaDistribuicaoSec(matrizId27, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId28, True, resultID21, 7, 7, 0)
                CriaDistribuicaoSec(matrizId29, True, resultID21, 7, 7, 0)
                ' This is the last of the twelve B language distributions.
                CriaDistribuicaoSec(matrizId30, True, resultID21, 7, 7, 0)

                ' Literatura Portuguesa and MACS close the B set: 2 + 12 + 2 = 16 B-type matrices
                ' in this course.
                CriaDistribuicaoSec(matrizId31, True, resultID21, 6, 6, 0)
                ' MACS, 6 + 6 + 0 = 12, is the sixteenth B matrix.
                CriaDistribuicaoSec(matrizId32, True, resultID21, 6, 6, 0)

                ' The C-type matrices run from 33 to 50, all with 0, 0, 6.
                CriaDistribuicaoSec(matrizId33, False, resultID22, 0, 0, 6)
                ' Geografia C as a C matrix.
                CriaDistribuicaoSec(matrizId34, False, resultID22, 0, 0, 6)
                ' Latim B as a C matrix.
                CriaDistribuicaoSec(matrizId35, False, resultID22, 0, 0, 6)
                ' The C language distributions start here, at position 36.
                CriaDistribuicaoSec(matrizId36, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId37, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId38, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId39, False, resultID22, 0, 0, 6)
                ' This is group II, discipline 13 at position 40, as a C matrix.
                CriaDistribuicaoSec(matrizId40, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId41, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId42, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId43, False, resultID22, 0, 0, 6)
                ' This is group III, discipline 13 at position 44, as a C matrix.
                CriaDistribuicaoSec(matrizId44, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId45, False, resultID22, 0, 0, 6)
                CriaDistribuicaoSec(matrizId46, False, resultID22, 0, 0, 6)
                ' This C distribution goes to matrizId47, the last method-level variable.
                CriaDistribuicaoSec(matrizId47, False, resultID22, 0, 0, 6)
                ' Discipline 213 at position 48 uses a local declared inside this block.
                CriaDistribuicaoSec(matrizId48, False, resultID22, 0, 0, 6)
                ' Discipline 201 as a C matrix.
                CriaDistribuicaoSec(matrizId49, False, resultID22, 0, 0, 6)
                ' Sociologia at position 50 is the eighteenth and last C matrix.
                CriaDistribuicaoSec(matrizId50, False, resultID22, 0, 0, 6)

                ' The D-type matrices run from 51 to 57.
                CriaDistribuicaoSec(matrizId51, False, resultID23, 0, 0, 6)
                ' Discipline 193 as a D matrix.
                CriaDistribuicaoSec(matrizId52, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId53, False, resultID23, 0, 0, 6)
                ' Discipline 195 as a D matrix.
                CriaDistribuicaoSec(matrizId54, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId55, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId56, False, resultID23, 0, 0, 6)
                ' Grego (discipline 200) is the seventh and last D matrix.
                CriaDistribuicaoSec(matrizId57, False, resultID23, 0, 0, 6)
                ' Discipline 9 is typed resultID18.
                CriaDistribuicaoSec(matrizId58, False, resultID18, 0, 0, 4)
                ' The religion distribution, 2, 2, 2, matches the religion option row, which
                ' allows 0 or 1 in each year.
                CriaDistribuicaoSec(matrizId59, False, resultID24, 2, 2, 2)

                ' The option values are the same as in courses 200 and 201; each course writes its
                ' own copy, so changing a rule means editing every block.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID18 & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the twelve general language matrices typed resultID19. The B and
                ' C language matrices of this course have other types and do not count here.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Fk_TipoDisciplinaConjunto is 0 here, as in every row except the C and D rows.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID20 & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The minimum and maximum are 2 in 10º and 11º, taken over the 16 B matrices set
                ' above.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID21 & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The C row takes D as its companion and allows 1 to 2 in 12º over C matrices
                ' 33–50. The spaces around the commas differ from earlier blocks, but the column
                ' order is the same.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID22 & ", " & resultID23 & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The D row takes C as its companion and allows at most one in 12º, over matrices
                ' 51–57.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID23 & ", " & resultID22 & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row is optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID24 & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One batch per course, sent only after this course's distributions.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 203 must match the last argument of CriaCursoSecundario below.
            If VerificaSeCursoExiste(203) = False Then

                ' This idCurso is local to course 203's block; its matrices all use local names
                ' from matrizId001 on.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Artes Visuais", "DEC. LEI 272/2007", 203)

                ' Local matrizId001 names again, independent of the method-level variables.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Language rows at positions 2–13, as in the other científico-humanístico courses.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes group II.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Group III starts at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 10, "Geral", 8, resultID13)
                ' Group III, discipline 14 at position 11.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 11, "Geral", 8, resultID13)
                ' Group III, discipline 15 at position 12.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 12, "Geral", 8, resultID13)
                ' Position 13 closes the general language rows.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 13, "Geral", 8, resultID13)
                ' Filosofia, 8, matching its 4, 4, 0.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 14, "Geral", 8, 0)
                ' Discipline 20, 12, matching its 4, 4, 4.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 15, "Geral", 12, 0)
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 214, 16, "Específica", 19, 0)
                ' Geometria Descritiva A, Matemática B and História da Cultura e das Artes have 12
                ' = 6 + 6 + 0 and are B-type.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 189, 17, "Específica", 12, 0)
                ' Matemática B at position 18.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 18, "Específica", 12, 0)
                ' Discipline 216 at position 19 is the last B matrix.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 216, 19, "Específica", 12, 0)
                ' Oficina de Artes, Oficina Multimédia B and Materiais e Tecnologias (217–219)
                ' have 7 = 0 + 0 + 7 and are C-type.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 217, 20, "Específica", 7, 0)
                ' Discipline 218 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 218, 21, "Específica", 7, 0)
                ' Discipline 219 at position 22 is the last C matrix; the D list starts next.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 219, 22, "Específica", 7, 0)
                ' The D-type matrices run from position 23 to 44, including language rows at
                ' 32–43.
                Dim matrizId023 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 192, 23, "Específica", 6, 0)
                ' Discipline 193 at position 24.
                Dim matrizId024 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 193, 24, "Específica", 6, 0)
                Dim matrizId025 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 194, 25, "Específica", 6, 0)
                Dim matrizId026 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 195, 26, "Específica", 6, 0)
                ' Discipline 196 at position 27.
                Dim matrizId027 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 196, 27, "Específica", 6, 0)
                ' Discipline 197 at position 28 is D-type here.
                Dim matrizId028 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 197, 28, "Específica", 6, 0)
                ' Discipline 198 at position 29 is D-type here.
                Dim matrizId029 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 198, 29, "Específica", 6, 0)
                ' Discipline 199 at position 30 is D-type here, as in course 200.
                Dim matrizId030 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 199, 30, "Específica", 6, 0)
                ' Grego (discipline 200) at position 31 is the last single D discipline before the
                ' language rows.
                Dim matrizId031 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 200, 31, "Específica", 6, 0)
                ' The D language positions follow 32 + 4 × (group − 1) + (discipline − 13); group
                ' I, discipline 13 gives 32.
                Dim matrizId032 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 32, "Específica", 6, resultID11)
                Dim matrizId033 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 33, "Específica", 6, resultID11)
                Dim matrizId034 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 34, "Específica", 6, resultID11)
                Dim matrizId035 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 35, "Específica", 6, resultID11)
                ' Group II, discipline 13: 32 + 4 + 0 = 36.
                Dim matrizId036 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 36, "Específica", 6, resultID12)
                Dim matrizId037 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 37, "Específica", 6, resultID12)
                Dim matrizId038 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 38, "Específica", 6, resultID12)
                Dim matrizId039 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 39, "Específica", 6, resultID12)
                ' Group III, discipline 13: 32 + 8 + 0 = 40.
                Dim matrizId040 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 40, "Específica", 6, resultID13)
                Dim matrizId041 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 41, "Específica", 6, resultID13)
                Dim matrizId042 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 42, "Específica", 6, resultID13)
                ' Group III, discipline 16: 32 + 8 + 3 = 43.
                Dim matrizId043 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 43, "Específica", 6, resultID13)
                ' Discipline 201 at position 44 is the last D matrix.
                Dim matrizId044 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 201, 44, "Específica", 6, 0)
                ' Discipline 9 has 4 = 0 + 0 + 4.
                Dim matrizId045 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 9, 45, "Específica", 4, 0)
                ' The position passed is 59, the same number the religion matrix gets in course
                ' 202, while this course's other matrices run from 1 to 45. The position is a
                ' literal and is not taken from the variable name.
                Dim matrizId046 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 59, "Específica", 6, 0)

                'Geral 
                CriaDistribuicaoSec(matrizId001, True, resultID18, 4, 4, 4)

                ' The general language matrices use resultID19 and 4, 4, 0.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)
                ' Group III, discipline 13.
                CriaDistribuicaoSec(matrizId010, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId011, False, resultID19, 4, 4, 0)
                CriaDistribuicaoSec(matrizId012, False, resultID19, 4, 4, 0)
                ' This is the last of the twelve general language distributions.
                CriaDistribuicaoSec(matrizId013, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId014, False, resultID18, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId015, False, resultID18, 4, 4, 4)

                ' Específica
                CriaDistribuicaoSec(matrizId016, True, resultID18, 7, 7, 7)

                ' B matrices 017–019 with 6, 6, 0.
                CriaDistribuicaoSec(matrizId017, True, resultID21, 6, 6, 0)
                ' Matemática B, 6 + 6 + 0 = 12.
                CriaDistribuicaoSec(matrizId018, True, resultID21, 6, 6, 0)
                ' Discipline 216, 6 + 6 + 0 = 12.
                CriaDistribuicaoSec(matrizId019, True, resultID21, 6, 6, 0)

                ' C matrices 020–022 with 0, 0, 7.
                CriaDistribuicaoSec(matrizId020, False, resultID22, 0, 0, 7)
                ' Oficina Multimédia B, 0 + 0 + 7.
                CriaDistribuicaoSec(matrizId021, False, resultID22, 0, 0, 7)
                ' Materiais e Tecnologias, the third C distribution.
                CriaDistribuicaoSec(matrizId022, False, resultID22, 0, 0, 7)

                ' D matrices 023–044 with 0, 0, 6.
                CriaDistribuicaoSec(matrizId023, False, resultID23, 0, 0, 6)
                ' Discipline 193 as a D matrix.
                CriaDistribuicaoSec(matrizId024, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId025, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId026, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId027, False, resultID23, 0, 0, 6)
                ' Discipline 197 as a D matrix.
                CriaDistribuicaoSec(matrizId028, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId029, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId030, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId031, False, resultID23, 0, 0, 6)
                ' The D language distributions start here, at position 32.
                CriaDistribuicaoSec(matrizId032, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId033, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId034, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId035, False, resultID23, 0, 0, 6)
                ' This is group II, discipline 13 at position 36.
                CriaDistribuicaoSec(matrizId036, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId037, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId038, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId039, False, resultID23, 0, 0, 6)
                ' This is group III, discipline 13 at position 40.
                CriaDistribuicaoSec(matrizId040, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId041, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId042, False, resultID23, 0, 0, 6)
                CriaDistribuicaoSec(matrizId043, False, resultID23, 0, 0, 6)
                ' Discipline 201 is the 22nd and last D distribution; the D option row allows at
                ' most one of them in 12º.
                CriaDistribuicaoSec(matrizId044, False, resultID23, 0, 0, 6)
                ' Discipline 9 is typed resultID18, as in the other courses.
                CriaDistribuicaoSec(matrizId045, False, resultID18, 0, 0, 4)
                ' The religion distribution, 2, 2, 2.
                CriaDistribuicaoSec(matrizId046, False, resultID24, 2, 2, 2)


                ' The general option row is 3, 3, 3, 3, 2, 2, as in courses 200–202.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID18 & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the twelve general language matrices to one in 10º and 11º and
                ' none in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID20 & ", 3, 3, 3, 3, 3, 3, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "


                ' Exactly two of the three B matrices 017–019 in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID21 & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "


                ' The C row is linked to D and allows 1 to 2 of the three C matrices in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID22 & ", " & resultID23 & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "


                ' The D row is linked to C and allows at most one in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID23 & ", " & resultID22 & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row is optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID24 & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' At this point queryFormat still holds the type lookup, so the group format has to be
            ' restored before the group ids are read again from the Misi connection.
            queryFormat = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
            ' This is the same designation as the first group lookup; the value changes only if
            ' the group row itself changed in between.
            resultID11 = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira I")).Tables(0).Rows(0)(0)
            ' Group II is reloaded the same way; the tecnológico language rows use resultID11 and
            ' resultID12.
            resultID12 = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira II")).Tables(0).Rows(0)(0)
            resultID13 = GetDataSet(ConnString.SubsonicProviderHelpers.Misi, String.Format(queryFormat, "Língua Estrangeira III")).Tables(0).Rows(0)(0)

            ' From here the type lookups use designations with a leading underscore, which keeps
            ' the tecnológico types apart from the ones courses 200–203 use.
            queryFormat = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"
            ' geral_D is the general type for the tecnológico courses, taking the place resultID18
            ' has in courses 200–203.
            Dim geral_D As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_Geral")).Tables(0).Rows(0)(0)
            ' resultID19 is overwritten, so from here on the name refers to the tecnológico
            ' language type. Courses 200–203 already wrote their rows with the earlier value.
            resultID19 = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_Geral Língua Estrangeira")).Tables(0).Rows(0)(0)

            ' The variables map to designations as follows: especifico_A holds "_Cientifica",
            ' especifico_B holds "_TecnologicaA", especifico_BLE holds "_TecnologicaB",
            ' especifico_C holds "_TecnologicaC" and especifico_D holds "_TecnologicaD". Go by
            ' these designations when reading the blocks below, not by the letters in the variable
            ' names.
            Dim especifico_A As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_Cientifica")).Tables(0).Rows(0)(0)
            ' especifico_B holds the "_TecnologicaA" type, used for the three matrices at
            ' positions 15–17 of each tecnológico course, with 4, 4, 4, 4, 4, 4 and 4, 8, 0.
            Dim especifico_B As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_TecnologicaA")).Tables(0).Rows(0)(0)
            ' especifico_BLE holds the "_TecnologicaB" type, used for the matrices with 240 in the
            ' third slot.
            Dim especifico_BLE As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_TecnologicaB")).Tables(0).Rows(0)(0)
            ' especifico_C holds "_TecnologicaC" and types only discipline 227's matrix in each
            ' tecnológico course.
            Dim especifico_C As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_TecnologicaC")).Tables(0).Rows(0)(0)
            ' especifico_D holds "_TecnologicaD" and types only discipline 228's matrix in each
            ' tecnológico course.
            Dim especifico_D As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_TecnologicaD")).Tables(0).Rows(0)(0)
            ' The religion type for the tecnológico courses.
            Dim especifico_orientacao As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, String.Format(queryFormat, "_Orientacao Religiosa")).Tables(0).Rows(0)(0)


            ' Codes 204–213 are tecnológico courses that all follow one template: 22 or 23
            ' matrices, their distributions, then eight option rows using the underscore types.
            If VerificaSeCursoExiste(204) = False Then

                ' The tecnológico courses pass an empty string as the second argument, where
                ' courses 200–203 pass a decree reference.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Ordenamento de Território e Ambiente", "", 204)

                ' Português has 12 = 4 + 4 + 4, typed geral_D.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6, following 2 + 4 × (group − 1) + (discipline −
                ' 13).
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Group II, discipline 16 at position 9, the last language row in this course.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia has 8 = 4 + 4 + 0 and discipline 20 has 12 = 4 + 4 + 4.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11 takes the place that position 15 has in courses
                ' 200–203.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC (220) belongs to the general component with 4 = 4 + 0 + 0, first slot only.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' Geografia B has 12 = 4 + 4 + 4 and Ecologia 8 = 4 + 4 + 0; both are typed
                ' especifico_A.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 221, 13, "Específica", 12, 0)
                ' Ecologia at position 14.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 222, 14, "Específica", 8, 0)
                ' MACS, 223 and 224 are typed especifico_B: 12 = 4 + 4 + 4 twice, and 12 = 4 + 8 +
                ' 0 for 224.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 211, 15, "Específica", 12, 0)
                ' Discipline 223 at position 16, with 4, 4, 4.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 223, 16, "Específica", 12, 0)
                ' Discipline 224 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 224, 17, "Específica", 12, 0)
                ' The 240, 240, 54 and 320 sit wholly in the third distribution slot as 0, 0, n,
                ' so the matrix number and the slot value are equal.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 225, 18, "Específica", 240, 0)
                ' Discipline 226, the second 240 matrix.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 226, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20, with 54 in the third slot.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21, with 320 in the third slot.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' Religion discipline 12 has 6 = 2 + 2 + 2.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' The language distributions use the reloaded resultID19, so they count toward
                ' this course's language option row and not toward the type used in courses
                ' 200–203.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16, the eighth and last language distribution.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, discipline 20 and TIC are typed geral_D together with Português.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12, typed geral_D.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC fills only the first slot.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Específica Ordenamento de Território e Ambiente A
                CriaDistribuicaoSec(matrizId013, False, especifico_A, 4, 4, 4)
                ' Ecologia has 4, 4, 0; together with matrix 013 these are the two especifico_A
                ' matrices.
                CriaDistribuicaoSec(matrizId014, False, especifico_A, 4, 4, 0)

                ' Específica Ordenamento de Território e Ambiente B
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' 016 has the same 4, 4, 4 as 015.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' 224 is the only uneven split: 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' Two especifico_BLE matrices, each with 240 in the third slot.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 226 has the same 0, 0, 240 as 225.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' The only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' The only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution uses especifico_orientacao, the underscore religion
                ' type, instead of resultID24.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' The geral_D option row is 4, 4, 4, 4, 2, 2. The first slot is filled by 001,
                ' 010, 011 and 012 (4), and the third slot by 001 and 011 (2).
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of the eight language matrices in 10º and 11º, none in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_A, 013 and 014 both fill the first two slots (2) and only 013
                ' fills the third (1), giving the 2, 2, 2, 2, 1, 1 written here.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 015, 016 and 017 fill the first slot (3), and 015 and 016 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_BLE, nothing in 10º and 11º, and exactly one of the two 240
                ' matrices in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_C, exactly one in 12º, and 020 is the only matrix of that type.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_D, exactly one in 12º, and 021 is the only matrix of that type.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row is optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 205 follows the course 204 template.
            If VerificaSeCursoExiste(205) = False Then

                ' Course 205 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Acção Social", "", 205)

                ' Only the disciplines at positions 13–19 differ from course 204.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2, with the same 8 as in course 204.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10, as in course 204.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' Psicologia A at position 13, with 12.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 229, 13, "Específica", 12, 0)
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 230, 14, "Esécífica", 8, 0)
                ' 231, 232 and 233 have 12 each; 231 and 232 split as 4 + 4 + 4, and 233 as 4 + 8
                ' + 0.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 231, 15, "Específica", 12, 0)
                ' Discipline 232 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 232, 16, "Específica", 12, 0)
                ' Discipline 233 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 233, 17, "Específica", 12, 0)
                ' Two 240 matrices (234 and 235) for especifico_BLE, then 227 and 228 as in course
                ' 204.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 234, 18, "Específica", 240, 0)
                ' Discipline 235 at position 19, with 240.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 235, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20, with 54, as in every tecnológico course.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21, with 320.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22 closes this course's list.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' The language matrices use the new resultID19.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC fills only the first slot.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Psicologia A, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' História C, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' The especifico_B matrices 015–017 have the same slots as in course 204, so the
                ' option row's 3, 3, 3, 3, 2, 2 holds here too.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 232, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 233, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º by the especifico_BLE option row.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 235, the second 240 distribution.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227 is the only especifico_C matrix of this course.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228 is the only especifico_D matrix of this course.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution, 2, 2, 2.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)

                ' The option values are the same as course 204.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row uses the reloaded resultID19, so it limits the eight underscore-typed
                ' language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same limits, 2, 2, 2, 2, 1, 1, as course 204's especifico_A row.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, discipline 231, 232 and 233 fill the first slot (3), and 231
                ' and 232 fill the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of matrices 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Discipline 227's matrix is the only one typed especifico_C, so this row makes it
                ' required in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' Discipline 228's matrix is the only one typed especifico_D, so this row makes it
                ' required in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, 0 or 1 in each year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 206 follows the course 204 template.
            If VerificaSeCursoExiste(206) = False Then

                ' Course 206 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Desporto", "", 206)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' Matemática B (215) has 12 = 4 + 4 + 4 and Biologia Humana (236) has 8 = 4 + 4 +
                ' 0, at positions 13 and 14.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Biologia Humana at position 14.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 236, 14, "Esécífica", 8, 0)
                ' 229, 237 and 238 sit at positions 15–17 with 12 each; 238 splits as 4 + 8 + 0.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 229, 15, "Específica", 12, 0)
                ' Discipline 237 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 237, 16, "Específica", 12, 0)
                ' Discipline 238 at position 17, split 4, 8, 0.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 238, 17, "Específica", 12, 0)
                ' 239 and 240 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 239, 18, "Específica", 240, 0)
                ' Discipline 240 is placed at position 19; its matrix number of 240 is a separate
                ' value.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 240, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20, with 54.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21, with 320.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Biologia Humana, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' The especifico_B matrices 015–017 fill the first slot three times and the third
                ' slot twice.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 237, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 238, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' Discipline 239, 0, 0, 240.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 240, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' The option values are the same as course 204.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 229, 237 and 238 fill the first slot (3), and 229 and 237 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 207 follows the course 204 template, with one extra matrix.
            If VerificaSeCursoExiste(207) = False Then

                ' Course 207 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Construção Civil e Edificações", "", 207)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' 215 and 241 sit at positions 13 and 14, with 12 and 8.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Discipline 241 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 241, 14, "Esécífica", 8, 0)
                ' 242, 243 and 244 sit at positions 15–17; 244 splits as 4 + 8 + 0.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 242, 15, "Específica", 12, 0)
                ' Discipline 243 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 243, 16, "Específica", 12, 0)
                ' Discipline 244 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 244, 17, "Específica", 12, 0)
                ' This course has three 240 matrices (245, 246 and 247), so the positions after
                ' them move up by one: 227 at 21, 228 at 22 and religion at 23.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 245, 18, "Específica", 240, 0)
                ' Discipline 246, the second of three 240 matrices.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 246, 19, "Específica", 240, 0)
                ' Discipline 247 at position 20, the third 240 matrix.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 247, 20, "Específica", 240, 0)
                ' Discipline 227 moves to position 21 in this course.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 21, "Específica", 54, 0)
                ' Discipline 228 moves to position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 22, "Específica", 320, 0)
                ' The religion matrix moves to position 23.
                Dim matrizId023 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 23, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 241, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 242, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 243, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 244, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' Three especifico_BLE matrices, and the option row still takes exactly one of
                ' them in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 246, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 247, 0, 0, 240.
                CriaDistribuicaoSec(matrizId020, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, now in matrizId021.
                CriaDistribuicaoSec(matrizId021, False, especifico_C, 0, 0, 54)
                ' Discipline 228, now in matrizId022.
                CriaDistribuicaoSec(matrizId022, False, especifico_D, 0, 0, 320)
                ' The religion distribution goes to matrizId023, because this course has 23
                ' matrices.
                CriaDistribuicaoSec(matrizId023, False, especifico_orientacao, 2, 2, 2)


                ' The option values are the same as course 204.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 242, 243 and 244 fill the first slot (3), and 242 and 243 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of the three 240 matrices 018–020 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 208 has the same 23-matrix layout as course 207.
            If VerificaSeCursoExiste(208) = False Then

                ' Course 208 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Electrotecnia e Electrónica", "", 208)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' Matemática B at position 13, with 12.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Discipline 241 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 241, 14, "Esécífica", 8, 0)
                ' 248, 249 and 250 sit at positions 15–17.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 248, 15, "Específica", 12, 0)
                ' Discipline 249 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 249, 16, "Específica", 12, 0)
                ' Discipline 250 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 250, 17, "Específica", 12, 0)
                ' Three 240 matrices (251, 252 and 253), so 227, 228 and 12 sit at positions
                ' 21–23, as in course 207.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 251, 18, "Específica", 240, 0)
                ' Discipline 252 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 252, 19, "Específica", 240, 0)
                ' Discipline 253 at position 20.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 253, 20, "Específica", 240, 0)
                ' Discipline 227 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 21, "Específica", 54, 0)
                ' Discipline 228 at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 22, "Específica", 320, 0)
                ' The religion matrix at position 23.
                Dim matrizId023 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 23, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 241, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 248, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 249, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 250, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of the three matrices 018–020 is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 252, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 253, 0, 0, 240.
                CriaDistribuicaoSec(matrizId020, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227 in matrizId021.
                CriaDistribuicaoSec(matrizId021, False, especifico_C, 0, 0, 54)
                ' Discipline 228 in matrizId022.
                CriaDistribuicaoSec(matrizId022, False, especifico_D, 0, 0, 320)
                ' The religion distribution in matrizId023.
                CriaDistribuicaoSec(matrizId023, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 208, so none of course 207's statements are
                ' sent again.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 248, 249 and 250 fill the first slot (3), and 248 and 249 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of the three 240 matrices in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 209 goes back to the 22-matrix layout.
            If VerificaSeCursoExiste(209) = False Then

                ' Course 209 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Informática", "", 209)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' Matemática B at position 13, with 12.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Discipline 241 at position 14, with 8, as in courses 207 and 208.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 241, 14, "Esécífica", 8, 0)
                ' 254, 255 and 256 sit at positions 15–17; 256 splits as 4 + 8 + 0.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 254, 15, "Específica", 12, 0)
                ' Discipline 255 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 255, 16, "Específica", 12, 0)
                ' Discipline 256 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 256, 17, "Específica", 12, 0)
                ' 257 and 258 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 257, 18, "Específica", 240, 0)
                ' Discipline 258 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 258, 19, "Específica", 240, 0)
                ' Discipline 227 is back at position 20, because this course has only two 240
                ' matrices.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 241, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 254, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 255, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 256, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 258, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 209.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 254, 255 and 256 fill the first slot (3), and 254 and 255 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 210 follows the course 204 template.
            If VerificaSeCursoExiste(210) = False Then

                ' Course 210 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Design de Equipamento", "", 210)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' 259 and 260 sit at positions 13 and 14, the same discipline ids as in course
                ' 211.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 259, 13, "Específica", 12, 0)
                ' Discipline 260 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 260, 14, "Esécífica", 8, 0)
                ' 261, 262 and 263 sit at positions 15–17; 261 is shared with course 211.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 261, 15, "Específica", 12, 0)
                ' Discipline 262 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 262, 16, "Específica", 12, 0)
                ' Discipline 263 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 263, 17, "Específica", 12, 0)
                ' 264 and 265 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 264, 18, "Específica", 240, 0)
                ' Discipline 265 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 265, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Discipline 259, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 260, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 261, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 262, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 263, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 265, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 210.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 261, 262 and 263 fill the first slot (3), and 261 and 262 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 211 follows the course 204 template.
            If VerificaSeCursoExiste(211) = False Then

                ' Course 211 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Multimédia", "", 211)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' 259, 260 and 261 are the same discipline ids as in course 210; each course gets
                ' its own matrix rows for them.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 259, 13, "Específica", 12, 0)
                ' Discipline 260 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 260, 14, "Esécífica", 8, 0)
                ' Discipline 261 at position 15, with 12.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 261, 15, "Específica", 12, 0)
                ' 266 and 267 sit at positions 16 and 17.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 266, 16, "Específica", 12, 0)
                ' Discipline 267 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 267, 17, "Específica", 12, 0)
                ' 268 and 269 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 268, 18, "Específica", 240, 0)
                ' Discipline 269 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 269, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Discipline 259, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 260, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 261, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 266, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 267, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 269, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 211.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 261, 266 and 267 fill the first slot (3), and 261 and 266 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 212 follows the course 204 template.
            If VerificaSeCursoExiste(212) = False Then

                ' Course 212 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Administração", "", 212)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' 215 and 270 sit at positions 13 and 14; 270 appears again in course 213.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Discipline 270 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 270, 14, "Esécífica", 8, 0)
                ' 271, 272 and 273 sit at positions 15–17; 273 splits as 4 + 8 + 0.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 271, 15, "Específica", 12, 0)
                ' Discipline 272 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 272, 16, "Específica", 12, 0)
                ' Discipline 273 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 273, 17, "Específica", 12, 0)
                ' 274 and 275 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 274, 18, "Específica", 240, 0)
                ' Discipline 275 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 275, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 270, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 271, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 272, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 273, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 275, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 212.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 271, 272 and 273 fill the first slot (3), and 271 and 272 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row, optional in every year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If

            ' Code 213 is the last course of this step.
            If VerificaSeCursoExiste(213) = False Then

                ' Course 213 is created with an empty second argument, like the other tecnológico
                ' courses.
                Dim idCurso As Integer = CriaCursoSecundario("Curso Tecnológico de Marketing", "", 213)

                ' Português at position 1, 12.
                Dim matrizId001 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 184, 1, "Geral", 12, 0)
                ' Group I, discipline 13 at position 2.
                Dim matrizId002 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 2, "Geral", 8, resultID11)
                ' Group I, discipline 14 at position 3.
                Dim matrizId003 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 3, "Geral", 8, resultID11)
                ' Group I, discipline 15 at position 4.
                Dim matrizId004 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 4, "Geral", 8, resultID11)
                ' Group I, discipline 16 at position 5.
                Dim matrizId005 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 5, "Geral", 8, resultID11)
                ' Group II starts at position 6.
                Dim matrizId006 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 13, 6, "Geral", 8, resultID12)
                ' Group II, discipline 14 at position 7.
                Dim matrizId007 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 14, 7, "Geral", 8, resultID12)
                ' Group II, discipline 15 at position 8.
                Dim matrizId008 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 15, 8, "Geral", 8, resultID12)
                ' Position 9 closes the eight language rows.
                Dim matrizId009 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 16, 9, "Geral", 8, resultID12)
                ' Filosofia at position 10.
                Dim matrizId010 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 185, 10, "Geral", 8, 0)
                ' Discipline 20 at position 11, with 12.
                Dim matrizId011 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 20, 11, "Geral", 12, 0)
                ' TIC at position 12, with 4.
                Dim matrizId012 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 220, 12, "Geral", 4, 0)
                ' 215 and 270 sit at positions 13 and 14, as in course 212.
                Dim matrizId013 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 215, 13, "Específica", 12, 0)
                ' Discipline 270 at position 14, with 8.
                Dim matrizId014 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 270, 14, "Esécífica", 8, 0)
                ' 276, 277 and 278 sit at positions 15–17.
                Dim matrizId015 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 276, 15, "Específica", 12, 0)
                ' Discipline 277 at position 16.
                Dim matrizId016 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 277, 16, "Específica", 12, 0)
                ' Discipline 278 at position 17.
                Dim matrizId017 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 278, 17, "Específica", 12, 0)
                ' 279 and 280 are the two 240 matrices.
                Dim matrizId018 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 279, 18, "Específica", 240, 0)
                ' Discipline 280 at position 19.
                Dim matrizId019 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 280, 19, "Específica", 240, 0)
                ' Discipline 227 at position 20.
                Dim matrizId020 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 227, 20, "Específica", 54, 0)
                ' Discipline 228 at position 21.
                Dim matrizId021 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 228, 21, "Específica", 320, 0)
                ' The religion matrix at position 22, the last matrix created in this step.
                Dim matrizId022 As Integer = CriaMatrizSecundarioAntesVersao2010_103(idCurso, 12, 22, "Específica", 6, 0)


                'Geral 
                CriaDistribuicaoSec(matrizId001, False, geral_D, 4, 4, 4)

                ' Group I, discipline 13.
                CriaDistribuicaoSec(matrizId002, False, resultID19, 4, 4, 0)
                ' Group I, discipline 14.
                CriaDistribuicaoSec(matrizId003, False, resultID19, 4, 4, 0)
                ' Group I, discipline 15.
                CriaDistribuicaoSec(matrizId004, False, resultID19, 4, 4, 0)
                ' Group I, discipline 16.
                CriaDistribuicaoSec(matrizId005, False, resultID19, 4, 4, 0)
                ' Group II, discipline 13.
                CriaDistribuicaoSec(matrizId006, False, resultID19, 4, 4, 0)
                ' Group II, discipline 14.
                CriaDistribuicaoSec(matrizId007, False, resultID19, 4, 4, 0)
                ' Group II, discipline 15.
                CriaDistribuicaoSec(matrizId008, False, resultID19, 4, 4, 0)
                ' Group II, discipline 16.
                CriaDistribuicaoSec(matrizId009, False, resultID19, 4, 4, 0)

                ' Filosofia, 4 + 4 + 0 = 8.
                CriaDistribuicaoSec(matrizId010, False, geral_D, 4, 4, 0)
                ' Discipline 20, 4 + 4 + 4 = 12.
                CriaDistribuicaoSec(matrizId011, False, geral_D, 4, 4, 4)
                ' TIC, first slot only.
                CriaDistribuicaoSec(matrizId012, False, geral_D, 4, 0, 0)

                ' Matemática B, 4 + 4 + 4.
                CriaDistribuicaoSec(matrizId013, False, geral_D, 4, 4, 4)
                ' Discipline 270, 4 + 4 + 0.
                CriaDistribuicaoSec(matrizId014, False, geral_D, 4, 4, 0)

                ' Discipline 276, 4, 4, 4.
                CriaDistribuicaoSec(matrizId015, False, especifico_B, 4, 4, 4)
                ' Discipline 277, 4, 4, 4.
                CriaDistribuicaoSec(matrizId016, False, especifico_B, 4, 4, 4)
                ' Discipline 278, 4 + 8 + 0 = 12.
                CriaDistribuicaoSec(matrizId017, False, especifico_B, 4, 8, 0)
                ' One of these two is required in 12º.
                CriaDistribuicaoSec(matrizId018, False, especifico_BLE, 0, 0, 240)
                ' Discipline 280, 0, 0, 240.
                CriaDistribuicaoSec(matrizId019, False, especifico_BLE, 0, 0, 240)
                ' Discipline 227, the only especifico_C matrix.
                CriaDistribuicaoSec(matrizId020, False, especifico_C, 0, 0, 54)
                ' Discipline 228, the only especifico_D matrix.
                CriaDistribuicaoSec(matrizId021, False, especifico_D, 0, 0, 320)
                ' The religion distribution.
                CriaDistribuicaoSec(matrizId022, False, especifico_orientacao, 2, 2, 2)


                ' = opens a fresh batch for course 213, the last batch of this step.
                query = "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & geral_D & ", 0, 4, 4, 4, 4, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row limits the eight language matrices to one in 10º and 11º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & resultID19 & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' These are the same especifico_A limits as in course 204.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_A & ", 0, 2, 2, 2, 2, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' For especifico_B, 276, 277 and 278 fill the first slot (3), and 276 and 277 fill
                ' the third (2).
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_B & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' One of 018 and 019 in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_BLE & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 227's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_C & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This row requires discipline 228's matrix in 12º.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_D & ", 0, 0, 0, 0, 0, 1, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' The religion row closes the last batch, with 0 or 1 allowed in each year.
                query &= "INSERT INTO C_OpcaoDisciplinasPorCurso " &
                                         "(Fk_Curso, " &
                                         "Fk_TipoDisciplina, " &
                                         "Fk_TipoDisciplinaConjunto, " &
                                         "Minimo10Ano, " &
                                         "Maximo10Ano, " &
                                         "Minimo11Ano, " &
                                         "Maximo11Ano, " &
                                         "Minimo12Ano, " &
                                         "Maximo12Ano, " &
                                         "CreatedOn, " &
                                         "CreatedBy, " &
                                         "ModifiedOn, " &
                                         "ModifiedBy) " &
                                 "VALUES (" & idCurso & ", " & especifico_orientacao & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

                ' This course's option rows are sent in one batch.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, query, 0)

            End If


        Catch ex As Exception
            ' Only ex.Message is logged, under the label "2010.079"; the stack trace and the
            ' course being built at the time are not recorded.
            EscreveLogErro("2010.079", ex.Message)
            ' Returning False here does not undo anything; tables, disciplines and whole courses
            ' written before the exception stay in place. Because each course block checks only
            ' for the course, a course left partly built is skipped on the next run.
            Return False
        End Try
        ' Reached only when nothing threw; courses skipped because they already existed still
        ' count as success.
        Return True
    End Function


#End Region 'Maio

#End Region '2011

#End Region 'Methods

End Class
End Namespace
