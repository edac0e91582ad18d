' Seeds curriculum reference data under one decree text: subjects, three basic-cycle curricula and
' four secondary courses, exposed through the IUpdateBD members Bd, CreatedOn and Run. ChildRun
' first calls CriaDisciplina for subject keys 1019 and 1020. It then builds three basic curricula,
' adding matrix rows only when CriaCurriculoOficial returns True. Next it looks up three
' option-group keys and seven subject-type keys by designation, and all four secondary courses
' share them. Each course is built only when VerificaSeCursoExiste says it is absent, always in
' the same order: course, matrix rows, one distribution per matrix key, then a batch of
' option-limit INSERTs sent in a single Q call.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Gets its creation helpers and MotherRun from RegularHelper and meets IUpdateBD through Bd,
''' CreatedOn and Run. It declares no fields, so every key it uses is a local of ChildRun and is
''' rebuilt on each call.
''' </summary>
Friend Class Regular_2012321
	Inherits RegularHelper
	Implements IUpdateBD

	''' <summary>
	''' Reports BdItem.Bd as the target of this update. ChildRun reads the subject-type lookups from
	''' that same target and sends every batched INSERT there; only the option-group lookups read
	''' BdItem.Avaliacoes.
	''' </summary>
	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Bd
		End Get
	End Property

	''' <summary>
	''' A new DateTime is built from constant parts on every read, so callers always get the same
	''' value, with the default Unspecified kind.
	''' </summary>
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2018, 7, 11, 11, 11, 0)
		End Get
	End Property

	''' <summary>
	''' Passes the school key straight to the inherited MotherRun. ChildRun never reads its own
	''' pkEscola argument, so the rows it asks for do not depend on that key.
	''' </summary>
	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	''' <summary>
	''' Holds the whole data set, and the order of steps matters. Subjects 1019 and 1020 come first
	''' because later calls use them: 1020 in the first-cycle matrix and 1019 in every secondary
	''' course. The group and type keys are looked up once before the course blocks and reused by
	''' all four. Each course block has its own existence check, so a run where some courses already
	''' exist still builds the missing ones.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		' Subject 1019 must exist before the secondary blocks. It is the third matrix row (order
		' 3, fifth value 12) in each of the four courses.
		CriaDisciplina(1019, "Português Língua Segunda", "Port. Ling. Seg.", "P.L.S.", 1, True)
		' Subject 1020 is created here because the first-cycle curriculum below adds a matrix row
		' for it with the value 5 in each of its four entries.
		CriaDisciplina(1020, "Educação Artística", "Ed. Art.", "E.A.", 1, True)

		' Every CriaCurriculoOficial and CriaCursoSecundario call in the method receives this one
		' string, so editing it changes the text given to all three curricula and all four
		' courses.
		Dim dl As String = "Decreto-Lei n.º 55/2018"

		' The Boolean result gates the whole block: matrix rows are added only when
		' CriaCurriculoOficial returns True. The fifth argument, 632, is the same key that each
		' CriaMatrizEDistribuicaoCurricular call below passes first, so renumbering one means
		' renumbering the others.
		If CriaCurriculoOficial("1º Ciclo Ensino Básico", dl, 2, 5, 632, False, 2015, 0) Then
			' Each call adds one subject to curriculum 632. The Double array holds one value per
			' year of the cycle, four in this block. Subject 168 gets 7 in every year, and so does
			' subject 5 two rows below.
			CriaMatrizEDistribuicaoCurricular(632, 168, 0, "", "", 0, New Double() {7, 7, 7, 7}, 0)
			' The third argument is nonzero on only a few rows: 22 here for subject 13, and 22 or
			' 24 in the third cycle. The array 0, 0, 2, 2 gives a value only to the last two of
			' the four years.
			CriaMatrizEDistribuicaoCurricular(632, 13, 22, "", "", 0, New Double() {0, 0, 2, 2}, 0)
			CriaMatrizEDistribuicaoCurricular(632, 5, 0, "", "", 0, New Double() {7, 7, 7, 7}, 0)
			CriaMatrizEDistribuicaoCurricular(632, 6, 0, "", "", 0, New Double() {3, 3, 3, 3}, 0)
			CriaMatrizEDistribuicaoCurricular(632, 1020, 0, "", "", 0, New Double() {5, 5, 5, 5}, 0)		'Educação Artística
			CriaMatrizEDistribuicaoCurricular(632, 20, 0, "", "", 0, New Double() {5, 5, 5, 5}, 0)
			' The arrays are Double, so fractions are allowed: subject 381 gets 1.5 each year.
			' Over all eight rows the first column sums to 7+0+7+3+5+5+1.5+1 = 29.5, and the third
			' column to 31.5 because subject 13 adds 2.
			CriaMatrizEDistribuicaoCurricular(632, 381, 0, "", "", 0, New Double() {1.5, 1.5, 1.5, 1.5}, 0)
			CriaMatrizEDistribuicaoCurricular(632, 12, 0, "", "", 0, New Double() {1, 1, 1, 1}, 0)
		End If

		' Second cycle, key 633, gated the same way. Its arrays have two entries. They go through
		' ToList as List(Of Double), while the first cycle passed plain arrays, so both forms
		' reach the same helper name.
		If CriaCurriculoOficial("2º Ciclo Ensino Básico", dl, 3, 1, 633, False, 1, 0) Then
			' The first-year column of this cycle sums to 6+3+3+1+6+3+2+2+2+0+3+1+5 = 37. The
			' second year gives the same total because each array here repeats one value.
			CriaMatrizEDistribuicaoCurricular(633, 168, 0, "", "", 0, (New Double() {6, 6}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 13, 22, "", "", 0, (New Double() {3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 36, 0, "", "", 0, (New Double() {3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 1006, 0, "", "", 0, (New Double() {1, 1}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 5, 0, "", "", 0, (New Double() {6, 6}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 31, 0, "", "", 0, (New Double() {3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 33, 0, "", "", 0, (New Double() {2, 2}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 34, 0, "", "", 0, (New Double() {2, 2}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 19, 0, "", "", 0, (New Double() {2, 2}).ToList(), 0)
			' New Double(1) {} sets an upper bound of 1, not a length, so it yields two zeros:
			' subject 71 is listed for both years with no value. New Double(2) {} would give three
			' entries and no longer match the other rows of this cycle.
			CriaMatrizEDistribuicaoCurricular(633, 71, 0, "", "", 0, (New Double(1) {}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 20, 0, "", "", 0, (New Double() {3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 12, 0, "", "", 0, (New Double() {1, 1}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(633, 381, 0, "", "", 0, (New Double() {5, 5}).ToList(), 0)
		End If

		' Third cycle, key 634, with three entries per array. Unlike the earlier cycles, several
		' rows change from year to year, for example 2, 3, 2 and 2, 3, 3.
		If CriaCurriculoOficial("3º Ciclo Ensino Básico", dl, 4, 1, 634, False, 1, 0) Then
			CriaMatrizEDistribuicaoCurricular(634, 168, 0, "", "", 0, (New Double() {5, 5, 5}).ToList(), 0)
			' Subjects 13 to 16 share the pattern 3, 2, 3. Subject 13 carries 22 in the third
			' argument, while 14, 15 and 16 carry 24.
			CriaMatrizEDistribuicaoCurricular(634, 13, 22, "", "", 0, (New Double() {3, 2, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 14, 24, "", "", 0, (New Double() {3, 2, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 15, 24, "", "", 0, (New Double() {3, 2, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 16, 24, "", "", 0, (New Double() {3, 2, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 29, 0, "", "", 0, (New Double() {2, 3, 2}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 30, 0, "", "", 0, (New Double() {2, 3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 1006, 0, "", "", 0, (New Double() {1, 1, 1}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 5, 0, "", "", 0, (New Double() {5, 5, 5}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 31, 0, "", "", 0, (New Double() {3, 3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 32, 0, "", "", 0, (New Double() {3, 3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 33, 0, "", "", 0, (New Double() {2, 2, 3}).ToList(), 0)
			' Subject 71 gets 2, 2, 0, so it is listed for the third year with zero. The
			' first-year column over the fifteen rows sums to 5+3+3+3+3+2+2+1+5+3+3+2+2+3+1 = 41,
			' and the second-year column to 39.
			CriaMatrizEDistribuicaoCurricular(634, 71, 0, "", "", 0, (New Double() {2, 2, 0}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 20, 0, "", "", 0, (New Double() {3, 3, 3}).ToList(), 0)
			CriaMatrizEDistribuicaoCurricular(634, 12, 0, "", "", 0, (New Double() {1, 1, 1}).ToList(), 0)
		End If

		'SCIENTEMP-4403, criação dos cursos do secundário de 12 anos
		Dim sqlBase As String = "SELECT Pk_GrupoOpcaoDisciplinar " +
			"FROM GrupoOpcaoDisciplinar " +
			"WHERE Designacao = '{0}'"

		' The template puts the designation inside single quotes as a plain equality, so each name
		' must equal the stored Designacao text, accents included. The three group names differ
		' only in their Roman numeral.
		Dim sql As String = String.Format(sqlBase, "Língua Estrangeira I")
		' The group key comes from BdItem.Avaliacoes, not from BdItem.Bd where the courses are
		' written, and it lives only in this local. In every course, each language matrix row of
		' the first block passes this key as its last argument.
		Dim pkGrupoOpcaoLinguaEstrangeiraI = DataTables.FirstCell(Of Integer)(Q(BdItem.Avaliacoes, sql, EmptyParam), 0)

		sql = String.Format(sqlBase, "Língua Estrangeira II")
		' Group II key. Every course uses it for a second five-row block of subjects 13, 14, 15,
		' 16 and 857, so one subject id appears under several groups in the same course.
		Dim pkGrupoOpcaoLinguaEstrangeiraII = DataTables.FirstCell(Of Integer)(Q(BdItem.Avaliacoes, sql, EmptyParam), 0)

		sql = String.Format(sqlBase, "Língua Estrangeira III")
		Dim pkGrupoOpcaoLinguaEstrangeiraIII = DataTables.FirstCell(Of Integer)(Q(BdItem.Avaliacoes, sql, EmptyParam), 0)

		' The template is reused for the subject-type table, which is read from BdItem.Bd. The
		' same exact-match rule applies.
		sqlBase = "SELECT Pk_TipoDisciplina " +
			"FROM C_TipoDisciplinaSecundario " +
			"WHERE Designacao = '{0}'"

		' Seven type keys are read once and shared by all four courses. The literals must equal
		' the stored names. Most are written without accents, but Geral Língua Estrangeira has
		' them, so any spelling change here has to follow the table.
		Dim pkTipoDisciplinaGeralObrigatoria = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Geral Obrigatoria"), EmptyParam), 0)
		Dim pkTipoDisciplinaGeralLinguaEstrangeira = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Geral Língua Estrangeira"), EmptyParam), 0)
		' Obligatory specific type. Each course gives it to a single matrix row, and its option
		' row asks for exactly one pick in each of the three years.
		Dim pkTipoDisciplinaEspecificaObrigatoria = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Especifica Obrigatoria"), EmptyParam), 0)
		Dim pkTipoDisciplinaEspecificaB = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Especifica B"), EmptyParam), 0)
		' Types C and D point at each other through Fk_TipoDisciplinaConjunto in the option rows:
		' C names D and D names C.
		Dim pkTipoDisciplinaEspecificaC = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Especifica C"), EmptyParam), 0)
		Dim pkTipoDisciplinaEspecificaD = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Especifica D"), EmptyParam), 0)
		' Religious-orientation type. Two matrix rows per course use it, subjects 12 and 1006,
		' with distributions 2, 2, 2 and 1, 1, 1.
		Dim pkTipoDisciplinaOrientacaoReligiosa = DataTables.FirstCell(Of Integer)(Q(BdItem.Bd, String.Format(sqlBase, "Orientacao Religiosa"), EmptyParam), 0)

		' The check and the creation use the same number, 635. A course that is already present is
		' skipped entirely, including its matrices, distributions and option rows, so a second run
		' adds none of them again.
		If Not VerificaSeCursoExiste(635) Then
			'cria o curso de ciencias e tecnologias
			Dim pkCursoCienciasTecnologias As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Ciências e Tecnologias", dl, 635)

			' CriaMatrizSecundario returns a key, and each key is kept in a named local so the
			' distribution section can use it later. The third argument counts from 1 to 55 in
			' creation order. The fourth is the Geral or Específica label, the fifth varies by
			' subject, and the sixth is an option-group key, or 0 when the row belongs to no
			' group.
			Dim pkMatrizCienciasTecnologias_Portugues = CriaMatrizSecundario(pkCursoCienciasTecnologias, 168, 1, "Geral", 12, 0)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeira_A = CriaMatrizSecundario(pkCursoCienciasTecnologias, 379, 2, "Geral", 12, 0)
			Dim pkMatrizCienciasTecnologias_PLS = CriaMatrizSecundario(pkCursoCienciasTecnologias, 1019, 3, "Geral", 12, 0)

			' First language block: subjects 13, 14, 15, 16 and 857 at orders 4 to 8, all tied to
			' group I. The next two blocks repeat the same subjects at orders 9 to 18 with groups
			' II and III.
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 4, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 5, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 6, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 7, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 8, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 9, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 10, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 11, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 12, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 13, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 14, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 15, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 16, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 17, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 18, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)

			' From here the rows carry group 0. History and philosophy keep the Geral label with
			' fifth value 8. In the other three courses, philosophy gets 12 instead.
			Dim pkMatrizCienciasTecnologias_Historia = CriaMatrizSecundario(pkCursoCienciasTecnologias, 185, 19, "Geral", 8, 0)
			Dim pkMatrizCienciasTecnologias_Filosofia = CriaMatrizSecundario(pkCursoCienciasTecnologias, 20, 20, "Geral", 8, 0)
			' Specific rows start at order 21. The first ones carry 18, 14, 14, 12 and 7, while
			' most options further down carry 6 and subject 1006 carries 3.
			Dim pkMatrizCienciasTecnologias_EDNMatematica = CriaMatrizSecundario(pkCursoCienciasTecnologias, 202, 21, "Específica", 18, 0)
			Dim pkMatrizCienciasTecnologias_Biologia = CriaMatrizSecundario(pkCursoCienciasTecnologias, 186, 22, "Específica", 14, 0)
			Dim pkMatrizCienciasTecnologias_Geologia = CriaMatrizSecundario(pkCursoCienciasTecnologias, 203, 23, "Específica", 14, 0)
			Dim pkMatrizCienciasTecnologias_Fisica = CriaMatrizSecundario(pkCursoCienciasTecnologias, 189, 24, "Específica", 12, 0)
			Dim pkMatrizCienciasTecnologias_Quimica = CriaMatrizSecundario(pkCursoCienciasTecnologias, 187, 25, "Específica", 7, 0)
			Dim pkMatrizCienciasTecnologias_EMRC = CriaMatrizSecundario(pkCursoCienciasTecnologias, 190, 26, "Específica", 7, 0)
			Dim pkMatrizCienciasTecnologias_APTIC = CriaMatrizSecundario(pkCursoCienciasTecnologias, 191, 27, "Específica", 7, 0)
			Dim pkMatrizCienciasTecnologias_PVT = CriaMatrizSecundario(pkCursoCienciasTecnologias, 188, 28, "Específica", 7, 0)
			Dim pkMatrizCienciasTecnologias_EDNDAE = CriaMatrizSecundario(pkCursoCienciasTecnologias, 192, 29, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_EDNBG = CriaMatrizSecundario(pkCursoCienciasTecnologias, 193, 30, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_EDNFQ = CriaMatrizSecundario(pkCursoCienciasTecnologias, 194, 31, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_MACS = CriaMatrizSecundario(pkCursoCienciasTecnologias, 195, 32, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_EDR = CriaMatrizSecundario(pkCursoCienciasTecnologias, 196, 33, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_EDTM = CriaMatrizSecundario(pkCursoCienciasTecnologias, 197, 34, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_PMAX = CriaMatrizSecundario(pkCursoCienciasTecnologias, 198, 35, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_MACE = CriaMatrizSecundario(pkCursoCienciasTecnologias, 199, 36, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_EDA = CriaMatrizSecundario(pkCursoCienciasTecnologias, 200, 37, "Específica", 6, 0)

			' The same five language subjects come back under the Específica label at orders 38 to
			' 52, again split across groups I, II and III. Each of them appears six times in this
			' course: three general rows and three specific rows.
			Dim pkMatrizCienciasTecnologias_EDNMatematicaI_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 38, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaI_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 39, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaI_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 40, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaI_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 41, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaI_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 42, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizCienciasTecnologias_EDNMatematicaII_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 43, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaII_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 44, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaII_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 45, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaII_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 46, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaII_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 47, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizCienciasTecnologias_EDNMatematicaIII_Frances = CriaMatrizSecundario(pkCursoCienciasTecnologias, 13, 48, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaIII_Espanhol = CriaMatrizSecundario(pkCursoCienciasTecnologias, 14, 49, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaIII_Alemao = CriaMatrizSecundario(pkCursoCienciasTecnologias, 15, 50, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaIII_Italiano = CriaMatrizSecundario(pkCursoCienciasTecnologias, 16, 51, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasTecnologias_EDNMatematicaIII_Russo = CriaMatrizSecundario(pkCursoCienciasTecnologias, 857, 52, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)

			' Subjects 12 and 1006 close the list with the Específica label. Later they are
			' distributed under the religious-orientation type, not a specific type. Subject 1006,
			' at order 55, has fifth value 3, the only value below 6 in this course.
			Dim pkMatrizCienciasTecnologias_ETWMAC = CriaMatrizSecundario(pkCursoCienciasTecnologias, 201, 53, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_AD = CriaMatrizSecundario(pkCursoCienciasTecnologias, 12, 54, "Específica", 6, 0)
			Dim pkMatrizCienciasTecnologias_1006 = CriaMatrizSecundario(pkCursoCienciasTecnologias, 1006, 55, "Específica", 3, 0)

			' Distributions start here, and each of the 55 matrix keys above goes to exactly one
			' call. Each call takes a matrix key, a Boolean, a type key and three values. The
			' three values have zeros in the same places as the year columns of the option rows at
			' the end: for example, type C and D rows use 0, 0, 4, and their option rows allow
			' picks only in the twelfth year.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Portugues, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeira_A, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_PLS, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)

			' Language rows use the general foreign-language type with 4, 4, 0, so none has a
			' value in the last year. This matches the 0, 0 twelfth-year limits of that type's
			' option row. The Russian (857) rows of these blocks are distributed later, after the
			' religious rows.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			' History takes 4, 4, 0 and philosophy takes 4, 4, 4, both under the general
			' obligatory type with False. The three rows above are the only general rows with
			' True, and their 4, 4, 5 gives the last year one more than the first two.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Historia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Filosofia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 4)

			' The one obligatory specific row of the course: True with 6, 6, 6, in line with the
			' option row that requires one pick in every year.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematica, True, pkTipoDisciplinaEspecificaObrigatoria, 6, 6, 6)
			' Three type B rows, each True with 6, 6, 0. The type B option row asks for exactly
			' two picks in the first two years and none in the last.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Biologia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Geologia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Fisica, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			' Four type C rows, False with 0, 0, 4, so they have values only in the last year.
			' There the type C option row asks for at least one and at most two picks.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_Quimica, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EMRC, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_APTIC, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_PVT, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			' Type D rows, also 0, 0, 4. The type D option row allows zero or one pick in the last
			' year. In this course, the language rows with the Específica label are also typed D.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNDAE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNBG, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNFQ, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_MACS, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDR, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDTM, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_PMAX, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_MACE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDA, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaI_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaI_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaI_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaI_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaIII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaIII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaIII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaIII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_ETWMAC, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			' Subject 12 gets 2, 2, 2 and subject 1006 gets 1, 1, 1, both under the
			' religious-orientation type. Its option row allows zero or one in each year.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_AD, False, pkTipoDisciplinaOrientacaoReligiosa, 2, 2, 2)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_1006, False, pkTipoDisciplinaOrientacaoReligiosa, 1, 1, 1)

			' The six Russian rows come last. They use the same types and values as the other
			' languages in their blocks: general foreign language with 4, 4, 0, and type D with 0,
			' 0, 4.
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraI_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_LinguaEstrangeiraIII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaI_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasTecnologias_EDNMatematicaIII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)

			'adiciona uma opcao de disciplina, tem MINIMO e MAXIMO em todos os anos (10, 11 e 12)
			sql = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaGeralObrigatoria & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Each statement ends with a semicolon and a space, so the whole batch goes out in one
			' Q call at the end of the block. The first row, built just above, gives the general
			' obligatory type 3, 3, 3, 3, 2, 2 across Minimo10Ano to Maximo12Ano. This row gives
			' the general foreign-language type exactly one pick in the tenth and eleventh years
			' and none in the twelfth.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaGeralLinguaEstrangeira & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Obligatory specific type: 1 in all six columns, so exactly one pick is required in
			' every year.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaEspecificaObrigatoria & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Type B: exactly two picks in the tenth and eleventh years and none in the twelfth,
			' chosen from the three type B matrices of this course.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaEspecificaB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' The type C row names type D as its Fk_TipoDisciplinaConjunto and allows nothing
			' before the twelfth year, where it asks for one to two picks. The two keys are joined
			' with a comma and no space, which SQL reads the same as the other separators.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaEspecificaC & "," & pkTipoDisciplinaEspecificaD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' The paired row: type D names type C, with zero or one pick in the twelfth year and
			' nothing earlier.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaEspecificaD & "," & pkTipoDisciplinaEspecificaC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Religious orientation: minimum 0 and maximum 1 in each year, so it is optional. The
			' list starts with a space before the comma, which changes nothing in the SQL.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasTecnologias & ", " & pkTipoDisciplinaOrientacaoReligiosa & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Sends the seven concatenated INSERTs to BdItem.Bd in one call. Only integer keys and
			' fixed numbers are concatenated in, and the course key is the one CriaCursoSecundario
			' returned in this block, so these rows attach to the course just created.
			Q(BdItem.Bd, sql, EmptyParam)
		End If

		' Second course, key 636, with the same shape: existence check, course, matrices numbered
		' 1 to 52, one distribution per matrix key, and seven option rows.
		If Not VerificaSeCursoExiste(636) Then
			'cria o curso de ciencias sociais
			Dim pkCursoCienciasSociais As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Ciências Socioeconómicas", dl, 636)

			' The first twenty matrix rows follow the previous course order for order, with the
			' same subjects, labels and groups. Only philosophy differs.
			Dim pkMatrizCienciasSociais_Portugues = CriaMatrizSecundario(pkCursoCienciasSociais, 168, 1, "Geral", 12, 0)
			Dim pkMatrizCienciasSociais_LinguaEstrangeira_A = CriaMatrizSecundario(pkCursoCienciasSociais, 379, 2, "Geral", 12, 0)
			Dim pkMatrizCienciasSociais_PLS = CriaMatrizSecundario(pkCursoCienciasSociais, 1019, 3, "Geral", 12, 0)

			Dim pkMatrizCienciasSociais_LinguaEstrangeiraI_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 4, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraI_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 5, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraI_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 6, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraI_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 7, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraI_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 8, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizCienciasSociais_LinguaEstrangeiraII_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 9, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraII_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 10, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraII_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 11, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraII_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 12, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraII_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 13, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizCienciasSociais_LinguaEstrangeiraIII_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 14, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraIII_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 15, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraIII_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 16, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraIII_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 17, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_LinguaEstrangeiraIII_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 18, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)

			Dim pkMatrizCienciasSociais_Historia = CriaMatrizSecundario(pkCursoCienciasSociais, 185, 19, "Geral", 8, 0)
			' Philosophy gets fifth value 12 here, against 8 in the previous course. Its
			' distribution below stays at 4, 4, 4.
			Dim pkMatrizCienciasSociais_Filosofia = CriaMatrizSecundario(pkCursoCienciasSociais, 20, 20, "Geral", 12, 0)
			Dim pkMatrizCienciasSociais_EDNMatematica = CriaMatrizSecundario(pkCursoCienciasSociais, 202, 21, "Específica", 18, 0)
			' The three type B subjects of this course, 204, 205 and 206, each with fifth value
			' 12. They are the rows distributed with True and 6, 6, 0.
			Dim pkMatrizCienciasSociais_Economia = CriaMatrizSecundario(pkCursoCienciasSociais, 204, 22, "Específica", 12, 0)
			Dim pkMatrizCienciasSociais_Geografia = CriaMatrizSecundario(pkCursoCienciasSociais, 205, 23, "Específica", 12, 0)
			Dim pkMatrizCienciasSociais_Psicologia = CriaMatrizSecundario(pkCursoCienciasSociais, 206, 24, "Específica", 12, 0)
			Dim pkMatrizCienciasSociais_MACS = CriaMatrizSecundario(pkCursoCienciasSociais, 197, 25, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_ECBF = CriaMatrizSecundario(pkCursoCienciasSociais, 199, 26, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_CSB = CriaMatrizSecundario(pkCursoCienciasSociais, 207, 27, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_EDNDAE = CriaMatrizSecundario(pkCursoCienciasSociais, 192, 28, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_EDNBG = CriaMatrizSecundario(pkCursoCienciasSociais, 193, 29, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_EDNFQ = CriaMatrizSecundario(pkCursoCienciasSociais, 194, 30, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_MACP = CriaMatrizSecundario(pkCursoCienciasSociais, 195, 31, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_EDR = CriaMatrizSecundario(pkCursoCienciasSociais, 196, 32, "Específica", 6, 0)

			Dim pkMatrizCienciasSociais_PMAX = CriaMatrizSecundario(pkCursoCienciasSociais, 198, 33, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_MACE = CriaMatrizSecundario(pkCursoCienciasSociais, 200, 34, "Específica", 6, 0)

			Dim pkMatrizCienciasSociais_EDNMatematicaI_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 35, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_EDNMatematicaI_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 36, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_EDNMatematicaI_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 37, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_EDNMatematicaI_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 38, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizCienciasSociais_EDNMatematicaI_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 39, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizCienciasSociais_EDNMatematicaII_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 40, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_EDNMatematicaII_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 41, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_EDNMatematicaII_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 42, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_EDNMatematicaII_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 43, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizCienciasSociais_EDNMatematicaII_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 44, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizCienciasSociais_EDNMatematicaIII_Frances = CriaMatrizSecundario(pkCursoCienciasSociais, 13, 45, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_EDNMatematicaIII_Espanhol = CriaMatrizSecundario(pkCursoCienciasSociais, 14, 46, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_EDNMatematicaIII_Alemao = CriaMatrizSecundario(pkCursoCienciasSociais, 15, 47, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_EDNMatematicaIII_Italiano = CriaMatrizSecundario(pkCursoCienciasSociais, 16, 48, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizCienciasSociais_EDNMatematicaIII_Russo = CriaMatrizSecundario(pkCursoCienciasSociais, 857, 49, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)

			Dim pkMatrizCienciasSociais_ETWMAC = CriaMatrizSecundario(pkCursoCienciasSociais, 201, 50, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_AD = CriaMatrizSecundario(pkCursoCienciasSociais, 12, 51, "Específica", 6, 0)
			Dim pkMatrizCienciasSociais_1006 = CriaMatrizSecundario(pkCursoCienciasSociais, 1006, 52, "Específica", 3, 0)

			' Each of the 52 matrix keys goes to exactly one call. The types and values follow the
			' previous course's pattern, with subjects 204 to 206 as the type B rows.
			CriaDistribuicaoSec(pkMatrizCienciasSociais_Portugues, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeira_A, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_PLS, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)

			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraI_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraI_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraI_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraI_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraIII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraIII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraIII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraIII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizCienciasSociais_Historia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_Filosofia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 4)

			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematica, True, pkTipoDisciplinaEspecificaObrigatoria, 6, 6, 6)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_Economia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_Geografia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_Psicologia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			' Three type C rows here (subjects 197, 199 and 207), against four in the previous
			' course. The type C option row below still allows one to two picks in the twelfth
			' year.
			CriaDistribuicaoSec(pkMatrizCienciasSociais_MACS, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_ECBF, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_CSB, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNDAE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNBG, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNFQ, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_MACP, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDR, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_PMAX, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_MACE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaI_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaI_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaI_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaI_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaIII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaIII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaIII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaIII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_ETWMAC, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_AD, False, pkTipoDisciplinaOrientacaoReligiosa, 2, 2, 2)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_1006, False, pkTipoDisciplinaOrientacaoReligiosa, 1, 1, 1)

			' The Russian rows come last again, with the same types and values as the other
			' languages in their blocks.
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraI_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_LinguaEstrangeiraIII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaI_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizCienciasSociais_EDNMatematicaIII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)

			'adiciona uma opcao de disciplina, tem MINIMO e MAXIMO em todos os anos (10, 11 e 12)
			sql = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaGeralObrigatoria & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaGeralLinguaEstrangeira & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaEspecificaObrigatoria & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaEspecificaB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' The same C and D pair as in the previous course; only the course key differs across
			' the seven INSERTs of this block.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaEspecificaC & "," & pkTipoDisciplinaEspecificaD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaEspecificaD & "," & pkTipoDisciplinaEspecificaC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoCienciasSociais & ", " & pkTipoDisciplinaOrientacaoReligiosa & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Runs this course's batch. Its rows refer to the key returned by CriaCursoSecundario
			' in this block.
			Q(BdItem.Bd, sql, EmptyParam)
		End If

		' Third course, key 637, the largest at 70 matrix rows, because it has a specific block
		' for each language group as well as the blocks the other courses have.
		If Not VerificaSeCursoExiste(637) Then
			'cria o curso de linguas e humanidades
			Dim pkCursoLinguasHumanidades As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Línguas e Humanidades", dl, 637)

			Dim pkMatrizLinguasHumanidades_Portugues = CriaMatrizSecundario(pkCursoLinguasHumanidades, 168, 1, "Geral", 12, 0)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeira_A = CriaMatrizSecundario(pkCursoLinguasHumanidades, 379, 2, "Geral", 12, 0)
			Dim pkMatrizLinguasHumanidades_PLS = CriaMatrizSecundario(pkCursoLinguasHumanidades, 1019, 3, "Geral", 12, 0)

			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 4, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 5, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 6, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 7, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 8, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 9, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 10, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 11, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 12, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 13, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 14, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 15, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 16, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 17, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 18, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)

			Dim pkMatrizLinguasHumanidades_Historia = CriaMatrizSecundario(pkCursoLinguasHumanidades, 185, 19, "Geral", 8, 0)
			Dim pkMatrizLinguasHumanidades_Filosofia = CriaMatrizSecundario(pkCursoLinguasHumanidades, 20, 20, "Geral", 12, 0)
			' Subject 208 has the obligatory specific role here, with fifth value 18. The first
			' two courses give that role to subject 202, and the fourth course gives it to 214.
			Dim pkMatrizLinguasHumanidades_208 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 208, 21, "Específica", 18, 0)
			Dim pkMatrizLinguasHumanidades_Geografia = CriaMatrizSecundario(pkCursoLinguasHumanidades, 205, 22, "Específica", 12, 0)
			Dim pkMatrizLinguasHumanidades_209 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 209, 23, "Específica", 12, 0)

			' An extra specific block for each language group at orders 24 to 38, fifth value 14.
			' Unlike the later specific language blocks, these are distributed as type B with True
			' and 6, 6, 0.
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaI_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 24, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaI_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 25, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaI_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 26, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaI_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 27, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaI_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 28, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizLinguasHumanidades_EspecificaLinguaII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 29, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 30, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 31, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 32, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 33, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizLinguasHumanidades_EspecificaLinguaIII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 34, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaIII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 35, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaIII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 36, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaIII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 37, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EspecificaLinguaIII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 38, "Específica", 14, pkGrupoOpcaoLinguaEstrangeiraIII)

			' Subjects 210 and 211 take fifth value 12 and type B. Subjects 198, 199 and 212 take
			' 6 and type C.
			Dim pkMatrizLinguasHumanidades_210 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 210, 39, "Específica", 12, 0)
			Dim pkMatrizLinguasHumanidades_211 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 211, 40, "Específica", 12, 0)
			Dim pkMatrizLinguasHumanidades_198 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 198, 41, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_199 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 199, 42, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_212 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 212, 43, "Específica", 6, 0)

			' Specific language rows at orders 44 to 58. In this course they are distributed as
			' type C, where the other three courses use type D.
			Dim pkMatrizLinguasHumanidades_EDNMatematicaI_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 44, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaI_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 45, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaI_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 46, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaI_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 47, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaI_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 48, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizLinguasHumanidades_EDNMatematicaII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 49, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 50, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 51, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 52, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 53, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizLinguasHumanidades_EDNMatematicaIII_Frances = CriaMatrizSecundario(pkCursoLinguasHumanidades, 13, 54, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaIII_Espanhol = CriaMatrizSecundario(pkCursoLinguasHumanidades, 14, 55, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaIII_Alemao = CriaMatrizSecundario(pkCursoLinguasHumanidades, 15, 56, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaIII_Italiano = CriaMatrizSecundario(pkCursoLinguasHumanidades, 16, 57, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizLinguasHumanidades_EDNMatematicaIII_Russo = CriaMatrizSecundario(pkCursoLinguasHumanidades, 857, 58, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)

			' Orders 59 to 70: subjects 213, 201 and 207 go to type C, subjects 192 to 197 and 200
			' go to type D, and 12 and 1006 go to religious orientation.
			Dim pkMatrizLinguasHumanidades_213 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 213, 59, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_ETWMAC = CriaMatrizSecundario(pkCursoLinguasHumanidades, 201, 60, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_CSB = CriaMatrizSecundario(pkCursoLinguasHumanidades, 207, 61, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_EDNDAE = CriaMatrizSecundario(pkCursoLinguasHumanidades, 192, 62, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_EDNBG = CriaMatrizSecundario(pkCursoLinguasHumanidades, 193, 63, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_EDNFQ = CriaMatrizSecundario(pkCursoLinguasHumanidades, 194, 64, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_195 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 195, 65, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_EDR = CriaMatrizSecundario(pkCursoLinguasHumanidades, 196, 66, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_197 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 197, 67, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_200 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 200, 68, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_AD = CriaMatrizSecundario(pkCursoLinguasHumanidades, 12, 69, "Específica", 6, 0)
			Dim pkMatrizLinguasHumanidades_1006 = CriaMatrizSecundario(pkCursoLinguasHumanidades, 1006, 70, "Específica", 3, 0)

			' Each of the 70 matrix keys goes to exactly one call. Type B has 19 rows here (205,
			' 209, 210, 211 and the fifteen specific language rows), and the type B option row
			' still asks for exactly two picks in the first two years.
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_Portugues, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeira_A, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_PLS, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)

			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_Historia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_Filosofia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 4)

			' Subject 208 is the only obligatory specific row, with True and 6, 6, 6.
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_208, True, pkTipoDisciplinaEspecificaObrigatoria, 6, 6, 6)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_Geografia, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_209, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaI_Frances, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaI_Espanhol, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaI_Alemao, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaI_Italiano, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaII_Frances, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaII_Espanhol, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaII_Alemao, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaII_Italiano, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaIII_Frances, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaIII_Espanhol, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaIII_Alemao, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaIII_Italiano, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_210, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_211, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_198, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_199, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_212, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			' Twelve non-Russian specific language rows of type C. The three Russian rows follow
			' at the end, also as type C, which makes 21 type C rows in this course.
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaI_Frances, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaI_Espanhol, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaI_Alemao, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaI_Italiano, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaII_Frances, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaII_Espanhol, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaII_Alemao, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaII_Italiano, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaIII_Frances, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaIII_Espanhol, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaIII_Alemao, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaIII_Italiano, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_213, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_ETWMAC, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_CSB, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			' Seven type D rows, all 0, 0, 4, which the type D option row limits to zero or one
			' pick in the twelfth year.
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNDAE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNBG, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNFQ, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_195, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDR, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_197, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_200, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_AD, False, pkTipoDisciplinaOrientacaoReligiosa, 2, 2, 2)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_1006, False, pkTipoDisciplinaOrientacaoReligiosa, 1, 1, 1)

			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraI_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_LinguaEstrangeiraIII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			' The Russian rows of the extra specific block keep type B with True, like the other
			' languages in that block. The three Russian rows after them keep type C.
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaI_Russo, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaII_Russo, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EspecificaLinguaIII_Russo, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaI_Russo, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaII_Russo, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizLinguasHumanidades_EDNMatematicaIII_Russo, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)

			'adiciona uma opcao de disciplina, tem MINIMO e MAXIMO em todos os anos (10, 11 e 12)
			sql = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaGeralObrigatoria & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaGeralLinguaEstrangeira & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaEspecificaObrigatoria & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaEspecificaB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' In this course the C and D keys are separated by a comma and a space, unlike the
			' first two courses. The resulting SQL is the same.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaEspecificaC & ", " & pkTipoDisciplinaEspecificaD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaEspecificaD & ", " & pkTipoDisciplinaEspecificaC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoLinguasHumanidades & ", " & pkTipoDisciplinaOrientacaoReligiosa & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Runs this course's batch of seven INSERTs against BdItem.Bd.
			Q(BdItem.Bd, sql, EmptyParam)
		End If

		' Fourth course, key 638: 54 matrix rows with the usual general and language blocks.
		If Not VerificaSeCursoExiste(638) Then
			'cria o curso de Artes
			Dim pkCursoArtes As Integer = CriaCursoSecundario("Curso Científico-Humanístico de Artes Visuais", dl, 638)

			Dim pkMatrizArtes_Portugues = CriaMatrizSecundario(pkCursoArtes, 168, 1, "Geral", 12, 0)
			Dim pkMatrizArtes_LinguaEstrangeira_A = CriaMatrizSecundario(pkCursoArtes, 379, 2, "Geral", 12, 0)
			Dim pkMatrizArtes_PLS = CriaMatrizSecundario(pkCursoArtes, 1019, 3, "Geral", 12, 0)

			Dim pkMatrizArtes_LinguaEstrangeiraI_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 4, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_LinguaEstrangeiraI_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 5, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_LinguaEstrangeiraI_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 6, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_LinguaEstrangeiraI_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 7, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_LinguaEstrangeiraI_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 8, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizArtes_LinguaEstrangeiraII_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 9, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_LinguaEstrangeiraII_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 10, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_LinguaEstrangeiraII_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 11, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_LinguaEstrangeiraII_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 12, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_LinguaEstrangeiraII_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 13, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizArtes_LinguaEstrangeiraIII_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 14, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_LinguaEstrangeiraIII_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 15, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_LinguaEstrangeiraIII_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 16, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_LinguaEstrangeiraIII_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 17, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_LinguaEstrangeiraIII_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 18, "Geral", 8, pkGrupoOpcaoLinguaEstrangeiraIII)

			Dim pkMatrizArtes_Historia = CriaMatrizSecundario(pkCursoArtes, 185, 19, "Geral", 8, 0)
			Dim pkMatrizArtes_Filosofia = CriaMatrizSecundario(pkCursoArtes, 20, 20, "Geral", 12, 0)
			' Subject 214 is the obligatory specific row, with fifth value 19, the only 19 in the
			' method.
			Dim pkMatrizArtes_EDNMatematica = CriaMatrizSecundario(pkCursoArtes, 214, 21, "Específica", 19, 0)
			' Subjects 189, 215 and 216 are the type B trio of this course, each with fifth value
			' 12. Subject 189 is also a type B row in the first course.
			Dim pkMatrizArtes_Geometria = CriaMatrizSecundario(pkCursoArtes, 189, 22, "Específica", 12, 0)
			Dim pkMatrizArtes_DesenhoA = CriaMatrizSecundario(pkCursoArtes, 215, 23, "Específica", 12, 0)
			Dim pkMatrizArtes_SituaçãoProjecto = CriaMatrizSecundario(pkCursoArtes, 216, 24, "Específica", 12, 0)
			' Subjects 217, 218 and 219, with fifth value 7, become the three type C rows of this
			' course.
			Dim pkMatrizArtes_HCA = CriaMatrizSecundario(pkCursoArtes, 217, 25, "Específica", 7, 0)
			Dim pkMatrizArtes_TeconologiaAplicada = CriaMatrizSecundario(pkCursoArtes, 218, 26, "Específica", 7, 0)
			Dim pkMatrizArtes_CompAplicada = CriaMatrizSecundario(pkCursoArtes, 219, 27, "Específica", 7, 0)

			' Orders 28 to 36 hold nine rows, subjects 192 to 200, and all of them are distributed
			' as type D.
			Dim pkMatrizArtes_EDNDAE = CriaMatrizSecundario(pkCursoArtes, 192, 28, "Específica", 6, 0)
			Dim pkMatrizArtes_EDNBG = CriaMatrizSecundario(pkCursoArtes, 193, 29, "Específica", 6, 0)
			Dim pkMatrizArtes_EDNFQ = CriaMatrizSecundario(pkCursoArtes, 194, 30, "Específica", 6, 0)
			Dim pkMatrizArtes_MACP = CriaMatrizSecundario(pkCursoArtes, 195, 31, "Específica", 6, 0)
			Dim pkMatrizArtes_EDR = CriaMatrizSecundario(pkCursoArtes, 196, 32, "Específica", 6, 0)

			Dim pkMatrizArtes_EDT = CriaMatrizSecundario(pkCursoArtes, 197, 33, "Específica", 6, 0)

			Dim pkMatrizArtes_PMAX = CriaMatrizSecundario(pkCursoArtes, 198, 34, "Específica", 6, 0)
			Dim pkMatrizArtes_MACE = CriaMatrizSecundario(pkCursoArtes, 199, 35, "Específica", 6, 0)
			Dim pkMatrizArtes_EDA = CriaMatrizSecundario(pkCursoArtes, 200, 36, "Específica", 6, 0)

			Dim pkMatrizArtes_EDNMatematicaI_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 37, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_EDNMatematicaI_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 38, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_EDNMatematicaI_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 39, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_EDNMatematicaI_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 40, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)
			Dim pkMatrizArtes_EDNMatematicaI_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 41, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraI)

			Dim pkMatrizArtes_EDNMatematicaII_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 42, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_EDNMatematicaII_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 43, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_EDNMatematicaII_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 44, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_EDNMatematicaII_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 45, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)
			Dim pkMatrizArtes_EDNMatematicaII_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 46, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraII)

			Dim pkMatrizArtes_EDNMatematicaIII_Frances = CriaMatrizSecundario(pkCursoArtes, 13, 47, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_EDNMatematicaIII_Espanhol = CriaMatrizSecundario(pkCursoArtes, 14, 48, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_EDNMatematicaIII_Alemao = CriaMatrizSecundario(pkCursoArtes, 15, 49, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_EDNMatematicaIII_Italiano = CriaMatrizSecundario(pkCursoArtes, 16, 50, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)
			Dim pkMatrizArtes_EDNMatematicaIII_Russo = CriaMatrizSecundario(pkCursoArtes, 857, 51, "Específica", 6, pkGrupoOpcaoLinguaEstrangeiraIII)

			Dim pkMatrizArtes_ETWMAC = CriaMatrizSecundario(pkCursoArtes, 201, 52, "Específica", 6, 0)
			Dim pkMatrizArtes_AD = CriaMatrizSecundario(pkCursoArtes, 12, 53, "Específica", 6, 0)
			Dim pkMatrizArtes_1006 = CriaMatrizSecundario(pkCursoArtes, 1006, 54, "Específica", 3, 0)

			' Each of the 54 matrix keys goes to exactly one call, in the pattern the other
			' courses use: three True general rows at 4, 4, 5, language rows at 4, 4, 0, history
			' at 4, 4, 0 and philosophy at 4, 4, 4.
			CriaDistribuicaoSec(pkMatrizArtes_Portugues, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeira_A, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)
			CriaDistribuicaoSec(pkMatrizArtes_PLS, True, pkTipoDisciplinaGeralObrigatoria, 4, 4, 5)

			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraI_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraI_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraI_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraI_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraIII_Frances, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraIII_Espanhol, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraIII_Alemao, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraIII_Italiano, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)

			CriaDistribuicaoSec(pkMatrizArtes_Historia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_Filosofia, False, pkTipoDisciplinaGeralObrigatoria, 4, 4, 4)

			' The obligatory specific row (6, 6, 6) and the three type B rows (6, 6, 0), all with
			' True.
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematica, True, pkTipoDisciplinaEspecificaObrigatoria, 6, 6, 6)
			CriaDistribuicaoSec(pkMatrizArtes_Geometria, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizArtes_DesenhoA, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			CriaDistribuicaoSec(pkMatrizArtes_SituaçãoProjecto, True, pkTipoDisciplinaEspecificaB, 6, 6, 0)
			' Three type C rows at 0, 0, 4, for which the type C option row asks for one to two
			' picks in the twelfth year.
			CriaDistribuicaoSec(pkMatrizArtes_HCA, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_TeconologiaAplicada, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_CompAplicada, False, pkTipoDisciplinaEspecificaC, 0, 0, 4)

			CriaDistribuicaoSec(pkMatrizArtes_EDNDAE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNBG, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNFQ, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_MACP, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDR, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDT, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_PMAX, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_MACE, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDA, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)

			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaI_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaI_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaI_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaI_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaIII_Frances, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaIII_Espanhol, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaIII_Alemao, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaIII_Italiano, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_ETWMAC, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_AD, False, pkTipoDisciplinaOrientacaoReligiosa, 2, 2, 2)
			CriaDistribuicaoSec(pkMatrizArtes_1006, False, pkTipoDisciplinaOrientacaoReligiosa, 1, 1, 1)

			' The Russian rows come last, as in every course, with general foreign-language or
			' type D values.
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraI_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_LinguaEstrangeiraIII_Russo, False, pkTipoDisciplinaGeralLinguaEstrangeira, 4, 4, 0)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaI_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)
			CriaDistribuicaoSec(pkMatrizArtes_EDNMatematicaIII_Russo, False, pkTipoDisciplinaEspecificaD, 0, 0, 4)

			'adiciona uma opcao de disciplina, tem MINIMO e MAXIMO em todos os anos (10, 11 e 12)
			sql = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaGeralObrigatoria & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaGeralLinguaEstrangeira & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaEspecificaObrigatoria & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaEspecificaB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' The same C and D pairing with the course key of this block; D is allowed zero or one
			' pick in the twelfth year.
			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaEspecificaC & ", " & pkTipoDisciplinaEspecificaD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaEspecificaD & ", " & pkTipoDisciplinaEspecificaC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			sql = sql & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " +
				"VALUES (" & pkCursoArtes & ", " & pkTipoDisciplinaOrientacaoReligiosa & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

			' Runs the last batch of the method, with the same seven INSERTs keyed to this course.
			Q(BdItem.Bd, sql, EmptyParam)
		End If
	End Sub

	''' <summary>
	''' Returns the digits of the class name, split as 2012.321.
	''' </summary>
	Public Overrides Function Version() As String
		Return "2012.321"
	End Function

End Class
End Namespace
