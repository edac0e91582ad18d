' Update step that seeds curricula under one shared portaria string. It creates new disciplines,
' then three basic-education curricula (701, 702, 703) with a set of values per discipline, and
' three secondary courses (704, 705, 706). Each curriculum is guarded by VerificaSeCursoExiste, so
' only missing ones are built, while discipline creation and the language-group lookups run on
' every pass. Secondary courses are assembled by private helpers that add blocks of disciplines at
' consecutive order positions. Each secondary row is made in two steps: the matrix row first, then
' its distribution with three yearly values.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012453
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.453"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 08, 26, 13, 40, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub


	''' <summary>
	''' curriculoId is reassigned before each block, so every guard and creation call reads the ID
	''' of the block it sits in.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		Dim portaria As String = "Portaria n.º 302/2021"
		Dim curriculoId = 701

		'Disciplnas
		CriaDisciplina(1338, "Educação Cívica e Desenvolvimento", "ECD", "E.C.D.", 1, False)
		' Disciplines are created outside the curriculum guard, so this runs on every pass; the
		' matrix rows below refer to 1338 to 1343 by these IDs.
		CriaDisciplina(1339, "Tecnologias de Informação e Comunicação/Programação", "TICP", "T.I.C.P.", 1, False)
		CriaDisciplina(1340, "Leitura Orientada", "LO", "L.O.", 1, False)
		CriaDisciplina(1341, "Oficina de Filosofia", "OF", "O.F.", 1, False)
		CriaDisciplina(1342, "Ciências Experimentais", "CE", "C.E.", 1, False)
		CriaDisciplina(1343, "Números e letras", "NL", "N.L.", 1, False)

		' Rows are added only when curriculum 701 is absent and CriaCurriculoOficial returns True,
		' so a rerun or a failed creation adds no rows.
		If Not VerificaSeCursoExiste(curriculoId) Then
			If CriaCurriculoOficial("1º Ciclo Ensino Básico", portaria, CInt(TipoLectivoEnum.EnsinoBasico1Ciclo), 5, curriculoId, False, 2024, 0) Then
				' The array length follows the cycle: four entries per row here, two for 702 and
				' three for 703. For example, discipline 13 gets 3, 4, 5 and 5, and 1341 and 1342
				' get 0.5 in each position.
				CriaMatrizEDistribuicaoCurricular(curriculoId, 168, 0, "", "", 0, New Double() {6, 6, 6, 6}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 379, 0, "", "", 0, New Double() {6, 6, 6, 6}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 5, 0, "", "", 0, New Double() {6, 6, 5, 5}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1338, 0, "", "", 0, New Double() {1, 1, 1, 1}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 6, 0, "", "", 0, New Double() {2, 2, 2, 2}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 67, 0, "", "", 0, New Double() {2, 2, 2, 2}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 53, 0, "", "", 0, New Double() {2, 2, 2, 2}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1339, 0, "", "", 0, New Double() {1, 1, 1, 1}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 20, 0, "", "", 0, New Double() {2, 2, 2, 2}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 13, 0, "", "", 0, New Double() {3, 4, 5, 5}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 857, 0, "", "", 0, New Double() {2, 2, 3, 3}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1340, 0, "", "", 0, New Double() {1, 1, 1, 1}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1341, 0, "", "", 0, New Double() {0.5, 0.5, 0.5, 0.5}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1342, 0, "", "", 0, New Double() {0.5, 0.5, 0.5, 0.5}, 0)
				CriaMatrizEDistribuicaoCurricular(curriculoId, 1343, 0, "", "", 0, New Double() {2, 2, 2, 2}, 0)

				CriaMatrizEDistribuicaoCurricular(curriculoId, 381, 0, "", "", 0, New Double() {1, 1, 1, 1}, 0)
			End If
		End If

		'2º CB
		curriculoId = 702

		'Disciplnas
		CriaDisciplina(1344, "História e Geografia de Portugal e Macau", "HGPM", "H.G.P.M.", 1, False)
		CriaDisciplina(1345, "Pesquisa Científica", "PC", "P.C.", 1, False)
		CriaDisciplina(1346, "Português Mais", "PM", "P.M.", 1, False)
		CriaDisciplina(1347, "Música e Movimento", "MM", "M.M.", 1, False)

		' Same guard as for 701. This matrix reuses 1338 and 1339 from the first-cycle block
		' rather than creating them again, and adds 1344 to 1347.
		If Not VerificaSeCursoExiste(curriculoId) Then
			If CriaCurriculoOficial("2º Ciclo Ensino Básico", portaria, CInt(TipoLectivoEnum.EnsinoBasico2Ciclo), 1, curriculoId, False, 2024, 0) Then
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 168, 0, "", "", 0, New Double() {5, 5}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 379, 0, "", "", 0, New Double() {5, 5}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 13, 0, "", "", 0, New Double() {5, 5}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1344, 0, "", "", 0, New Double() {3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1338, 0, "", "", 0, New Double() {1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 5, 0, "", "", 0, New Double() {2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1345, 0, "", "", 0, New Double() {3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 31, 0, "", "", 0, New Double() {3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 33, 0, "", "", 0, New Double() {2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1339, 0, "", "", 0, New Double() {1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 19, 0, "", "", 0, New Double() {1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 20, 0, "", "", 0, New Double() {2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 857, 0, "", "", 0, New Double() {3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1346, 0, "", "", 0, New Double() {2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1347, 0, "", "", 0, New Double() {2, 2}, 0)

				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 381, 0, "", "", 0, New Double() {2, 2}, 0)
			End If
		End If

		'3º CB
		curriculoId = 703

		'Disciplnas
		CriaDisciplina(1348, "Arte e Movimento", "AM", "A.M.", 1, False)

		' The group IDs are read from the Alunos database, not the school one, by filling the
		' designation into this template with String.Format. The same variable then holds the
		' second query text. Both lookups run even when curriculum 703 already exists.
		Dim consultaGrupo = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
		Dim grupoLinguaE1 = String.Format(consultaGrupo, "Língua Estrangeira I")
		Dim idGrupoLinguaE1 = SQL.Q(BdItem.Alunos, grupoLinguaE1, SQL.EmptyParam).FirstCell(Of Integer)(0)

		grupoLinguaE1 = String.Format(consultaGrupo, "Língua Estrangeira II")
		Dim idGrupoLinguaE2 = SQL.Q(BdItem.Alunos, grupoLinguaE1, SQL.EmptyParam).FirstCell(Of Integer)(0)

		If Not VerificaSeCursoExiste(curriculoId) Then
			If CriaCurriculoOficial("3º Ciclo Ensino Básico", portaria, CInt(TipoLectivoEnum.EnsinoBasico3Ciclo), 1, curriculoId, False, 2024, 1) Then
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 168, 0, "", "", 0, New Double() {5, 5, 5}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 379, 0, "", "", 0, New Double() {5, 5, 5}, 0)
				' Discipline 13 is tied to the first language group, while 857 and 14 both carry
				' the second group's ID, so they share one option group. Every other row passes 0
				' for the group.
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 13, idGrupoLinguaE1, "", "", 0, New Double() {5, 5, 4}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 857, idGrupoLinguaE2, "", "", 0, New Double() {3, 3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 14, idGrupoLinguaE2, "", "", 0, New Double() {3, 3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 29, 0, "", "", 0, New Double() {2, 2, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 30, 0, "", "", 0, New Double() {2, 2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1338, 0, "", "", 0, New Double() {2, 2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 5, 0, "", "", 0, New Double() {4, 5, 5}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 31, 0, "", "", 0, New Double() {2, 3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 32, 0, "", "", 0, New Double() {2, 3, 3}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 19, 0, "", "", 0, New Double() {1, 1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 71, 0, "", "", 0, New Double() {1, 1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 33, 0, "", "", 0, New Double() {2, 1, 1}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 20, 0, "", "", 0, New Double() {2, 2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1346, 0, "", "", 0, New Double() {2, 2, 2}, 0)
				Call CriaMatrizEDistribuicaoCurricular(curriculoId, 1348, 0, "", "", 0, New Double() {2, 2, 2}, 0)

			End If
		End If

		'Curso Cientifico-Humanistico

		'Disciplinas
		CriaDisciplina(1349, "Desportos Coletivos", "DC", "D.C.", 1, False)

		' Type IDs handed to CriaDistribuicaoSec through the helpers below; the AEC row uses 0.
		Dim idTipoDisciplinaFormacaoGeral = 1
		Dim idTipoDisciplinaSpecifica = 2
		Dim idTipoDisciplinaEspecifica = 3
		Dim idTipoDisciplinaOpcao = 4
		Dim idTipoDisciplinaOutras = 5
		Dim idTipoDisciplinaOpcoes2 = 6
		Dim idTipoDisciplinaAEC = 0


		' Each secondary course is built only if its curriculum ID is absent. The ID returned by
		' CriaCursoSecundario is what every helper attaches its rows to.
		curriculoId = 704
		If Not VerificaSeCursoExiste(curriculoId) Then
			Dim idCurso = CriaCursoSecundario("Curso Científico-Humanístico de Ciências", portaria, curriculoId)

			' Orders for this course are laid out in blocks: general 1 to 8, specific 9, all
			' options share 10, other disciplines 15 to 19, second options 20 to 27 and the AEC
			' 28.
			CriaGeral(idCurso, 1, idTipoDisciplinaFormacaoGeral)
			'Espicificas
			CriaEspecifica(idCurso, 202, 9, idTipoDisciplinaEspecifica)

			'Opcao
			CriaMatrizComDistrituicaoSec(idCurso, 203, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 6, 7, 0)
			' Option rows carry values only for years 10 and 11 (6 and 7, or 5 and 6), with 0 for
			' year 12.
			CriaMatrizComDistrituicaoSec(idCurso, 186, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 6, 7, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 189, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 204, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 205, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaOutrasDisciplinas(idCurso, 15, idTipoDisciplinaOutras)

			'Opcoes2
			CriaOpcoes2(idCurso, 20, idTipoDisciplinaOpcoes2)

			'AEC Obrigatoria
			CriaAECObrigatoria(idCurso, 28, idTipoDisciplinaAEC)
		End If

		curriculoId = 705
		If Not VerificaSeCursoExiste(curriculoId) Then
			Dim idCurso = CriaCursoSecundario("Curso Científico-Humanístico de Línguas e Humanidades", portaria, curriculoId)

			CriaGeral(idCurso, 1, idTipoDisciplinaFormacaoGeral)
			'Especificas
			CriaEspecifica(idCurso, 208, 9, idTipoDisciplinaEspecifica)

			'Opcao
			CriaMatrizComDistrituicaoSec(idCurso, 211, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 205, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 203, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 6, 7, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 204, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)

			' From here the orders start one lower than in 704: other disciplines take 14 to 18,
			' second options 19 to 26 and the AEC 27.
			CriaOutrasDisciplinas(idCurso, 14, idTipoDisciplinaOutras)

			'Opcoes2
			CriaOpcoes2(idCurso, 19, idTipoDisciplinaOpcoes2)

			'AEC obc
			CriaAECObrigatoria(idCurso, 27, idTipoDisciplinaAEC)
		End If

		curriculoId = 706
		If Not VerificaSeCursoExiste(curriculoId) Then
			' Same structure as 705, with its own specific discipline and options.
			Dim idCurso = CriaCursoSecundario("Curso Científico-Humanístico de Artes Visuais", portaria, curriculoId)

			CriaGeral(idCurso, 1, idTipoDisciplinaFormacaoGeral)

			'Especificas
			CriaEspecifica(idCurso, 214, 9, idTipoDisciplinaEspecifica)

			'Opctoes
			CriaMatrizComDistrituicaoSec(idCurso, 215, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 189, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 186, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 6, 7, 0)
			CriaMatrizComDistrituicaoSec(idCurso, 1337, 10, "Opções", 0, 0, True, idTipoDisciplinaOpcao, 5, 6, 0)

			CriaOutrasDisciplinas(idCurso, 14, idTipoDisciplinaOutras)

			'Opcoes2
			CriaOpcoes2(idCurso, 19, idTipoDisciplinaOpcoes2)

			'AEC obc
			CriaAECObrigatoria(idCurso, 27, idTipoDisciplinaAEC)
		End If


	End Sub

	''' <summary>
	''' Adds the eight general disciplines at consecutive orders from ordemInicio, so 1 to 8 when
	''' started at 1. Each matrix row is created first, and its distribution is linked through the
	''' returned ID. The three yearly values follow the 10, 11, 12 parameter order, so 857 and 185
	''' at 3, 3, 0 have nothing in year 12.
	''' </summary>
	Private Sub CriaGeral(idCurso As Integer, ordemInicio As Integer, idTipoDisciplina As Integer)
		Dim idMatriz = CriaMatrizSecundario(idCurso, 168, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 4, 4, 5)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 379, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 4, 4, 5)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 13, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 5, 4, 4)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 857, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 3, 3, 0)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 185, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 3, 3, 0)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 1338, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 1, 1, 1)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 686, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 1, 1, 1)
		ordemInicio += 1

		idMatriz = CriaMatrizSecundario(idCurso, 20, ordemInicio, "Geral", 0, 0)
		CriaDistribuicaoSec(idMatriz, True, idTipoDisciplina, 2, 2, 2)
	End Sub

	''' <summary>
	''' Adds a single specific discipline with 5, 5 and 6 for years 10, 11 and 12.
	''' </summary>
	Private Sub CriaEspecifica(idCurso As Integer, idDisciplina As Integer, ordem As Integer, idTipoDisciplina As Integer)
		CriaMatrizComDistrituicaoSec(idCurso, idDisciplina, ordem, "Específica", 0, 0, True, idTipoDisciplina, 5, 5, 6)
	End Sub

	''' <summary>
	''' Adds five disciplines at orders ordemInicio to ordemInicio plus 4, with values only for year
	''' 12: 4 for discipline 31 and 2 for the rest.
	''' </summary>
	Private Sub CriaOutrasDisciplinas(idCurso As Integer, ordemInicio As Integer, idTipoDisciplina As Integer)
		CriaMatrizComDistrituicaoSec(idCurso, 53, ordemInicio, "Outras disciplinas", 0, 0, True, idTipoDisciplina, 0, 0, 2)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 67, ordemInicio, "Outras disciplinas", 0, 0, True, idTipoDisciplina, 0, 0, 2)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 31, ordemInicio, "Outras disciplinas", 0, 0, True, idTipoDisciplina, 0, 0, 4)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 30, ordemInicio, "Outras disciplinas", 0, 0, True, idTipoDisciplina, 0, 0, 2)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 29, ordemInicio, "Outras disciplinas", 0, 0, True, idTipoDisciplina, 0, 0, 2)
	End Sub

	''' <summary>
	''' Adds eight option disciplines at orders ordemInicio to ordemInicio plus 7, each with 3 in
	''' year 12 only. Discipline 857 appears here again, at a different order from its general-block
	''' row.
	''' </summary>
	Private Sub CriaOpcoes2(idCurso As Integer, ordemInicio As Integer, idTipoDisciplina As Integer)
		CriaMatrizComDistrituicaoSec(idCurso, 187, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 196, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 197, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 198, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 190, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 857, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 201, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
		ordemInicio += 1
		CriaMatrizComDistrituicaoSec(idCurso, 191, ordemInicio, "Opções", 0, 0, True, idTipoDisciplina, 0, 0, 3)
	End Sub

	''' <summary>
	''' Adds discipline 1349, created in ChildRun, with 2 in each of the three years; every caller
	''' passes type 0.
	''' </summary>
	Private Sub CriaAECObrigatoria(idCurso As Integer, ordem As Integer, idTipoDisciplina As Integer)
		CriaMatrizComDistrituicaoSec(idCurso, 1349, ordem, "AEC obrigatória", 0, 0, True, idTipoDisciplina, 2, 2, 2)
	End Sub

	''' <summary>
	''' The matrix row is created first because its returned ID is what the distribution is attached
	''' to. carga and grupoOpcaoDisciplinar go only to the matrix row, while temExame and the three
	''' yearly values go only to the distribution.
	''' </summary>
	Private Sub CriaMatrizComDistrituicaoSec(idCurso As Integer, idDisciplina As Integer, ordem As Integer, categoria As String, carga As Integer, grupoOpcaoDisciplinar As Integer, temExame As Boolean, idTipoDisciplina As Integer, cHoraria10 As Double, cHoraria11 As Double, cHoraria12 As Double)
		Dim idMatriz = CriaMatrizSecundario(idCurso, idDisciplina, ordem, categoria, carga, grupoOpcaoDisciplinar)
		CriaDistribuicaoSec(idMatriz, temExame, idTipoDisciplina, cHoraria10, cHoraria11, cHoraria12)
	End Sub

End Class
End Namespace
