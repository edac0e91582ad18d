' Creates and adjusts pay categories for non-teaching staff by running a fixed script of calls
' with literal data. For each new category, the script fills a reusable list of step records,
' passes it to CriaCategoriaProfissionalNaoDocente and then clears it. In each record, a step
' label, an integer and a monetary amount sit together. A second group of step lists carries a
' nonzero second value in each record and goes to InsereIndicesEscalao instead of creating a
' category. The script ends with one call to ApagaIndiceEscalao and six calls to
' MudaNomeCategoriaProfissional, each of which passes a pair of numbers and a title.
Imports System.Data.OleDb
Imports System.Web
Imports System.Web.HttpServerUtility
Imports InovarMais.Avaliacoes
Imports InovarMais.Core.Util.Maybe
Imports InovarRH.SERVICES.ActualizacoesService.Docentes.Contabilizador
Imports ServiceStack.Common
Imports ServiceStack.Html
Imports ServiceStack.OrmLite
Imports ServiceStack.Text
Imports SubSonic
Imports LorroTix.DAL
Imports LorroTix.DALPESSOAL
Imports LorroTix.ENTITIES.PESSOAL
Imports LorroTix.Contratacao
Imports LorroTix.Services.PessoalService.DOCENTES
Imports LorroTix.DALCADASTROS
Imports LorroTix.DALCONFIGURACOES
Imports LorroTix.DTOS
Imports LorroTix.DTOS.Partilhas
Imports LorroTix.ENTITIES
Imports LorroTix.ENTITIES.COMM
Imports LorroTix.ENTITIES.CONFIGURACOES
Imports LorroTix.ENTITIES.INOVAR
Imports LorroTix.ENTITIES.SI2
Imports LorroTix.Services.PessoalService
Imports LorroTix.SICM
Imports i9.Services
Imports LorroTix.DTOS.Configuracoes
Imports LorroTix.ENTITIES.INOVARMAIS
Imports LorroTix.LogService
Imports LorroTix.Services.PESSOAL
Imports LorroTix.DTOS.Concursos
Imports LorroTix.ENTITIES.SICTRH
Imports LorroTix.DTOS.Rubricas
Imports LorroTix.ENTITIES.COMM.CONTROLLER
Imports i9.SICM.Perfil.Shared.DTO.Dashboard.Servico
Imports LorroTix.ENTITIES.PESSOAL.AGREGADOS
Imports LorroTix.ENTITIES.Requisicoes
Imports LorroTix.Services.PESSOAL.Models
Imports LorroTix.Services.PESSOAL.NaoDoc
Imports LorroTix.DTOS.Docentes
Imports LorroTix.ENTITIES.SICTRH.Pessoal
Imports LorroTix.ENTITIES.PESSOAL.Enums
Imports Microsoft.Ajax.Utilities
Imports LorroTix.ENTITIES.PESSOAL.JSON

Namespace LorroTix.DALPESSOAL

	Partial Friend Class ActualizacoesService

		''' <summary>
		''' Takes no input and returns nothing, so changing a pay table means editing the literals
		''' here. The calls run one after another with no Try block and no checks between them. An
		''' exception in any callee therefore skips every block below it, and the effects of the
		''' calls that already ran are kept unless those callees undo them. Running the routine
		''' twice repeats every creation call with the same numbers.
		''' </summary>
		Private Sub VerificaCategoriasProfissionaisNaoDocentes()

			' A single list instance serves every block. Each block appends its steps, passes the
			' list, then clears it. Keep that add, call, Clear order, or the steps of one category
			' leak into the next.
			Dim iescaloes As New List(Of DTOEscaloesPessoal)

			'CRIA - AUXILIAR DE MANUTENÇÃO DE INSTALAÇÕES PRINCIPAL
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 3, 194, 665.96, "", "", ""))
			' In every step record, the sixth argument is the fifth argument multiplied by
			' 343.28/100, the same 343.28 each creation call receives. For example, 194 × 3.4328 =
			' 665.9632, stored as 665.96, and 199 × 3.4328 = 683.1272, stored as 683.13. The
			' amounts are typed literals, so editing either the integer or 343.28 means
			' recomputing this value by hand.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 3, 199, 683.13, "", "", ""))
			' The fourth argument is 3 in the two blocks for the first two categories and 0 in
			' every later block in this routine.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 3, 204, 700.3, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 3, 214, 734.62, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 3, 222, 762.08, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 3, 238, 817.01, "", "", ""))
			' Across the creation calls, the first argument rises by one per call, from 298 to
			' 331. The fourth argument always equals the digits after "ME" in the code (109 with
			' ME109 here). The fifth argument is 343.28 every time.
			CriaCategoriaProfissionalNaoDocente(298, "ME109", "AUXILIAR DE MANUTENÇÃO DE INSTALAÇÕES PRINCIPAL", 109, 343.28, iescaloes)
			' Emptied here so the next category starts with only its own eight steps. Without this
			' line, the six steps above would be sent again in front of them.
			iescaloes.Clear()

			'CRIA - AUXILIAR DE MANUTENÇÃO DE INSTALAÇÕES
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 3, 142, 487.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 3, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 3, 160, 549.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 3, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 3, 181, 621.34, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 3, 189, 648.8, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 3, 204, 700.3, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 3, 218, 748.35, "", "", ""))
			' Step labels are strings added in ascending order, and the number of steps varies per
			' category: one for ESTAGIÁRIO, four for the TÉCNICO and informática grades, up to
			' eight here. Nothing in this routine assumes a fixed count.
			CriaCategoriaProfissionalNaoDocente(299, "ME110", "AUXILIAR DE MANUTENÇÃO DE INSTALAÇÕES", 110, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU III, NÍVEL I
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 580, 1991.02, "", "", ""))
			' 610 × 3.4328 = 2094.008, stored as 2094.01. The same integer and amount reappear as
			' step 4 of the GRAU 2, NÍVEL 2 block further down.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 610, 2094.01, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 640, 2196.99, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 680, 2334.3, "", "", ""))
			' The title passed uses Arabic numerals ("GRAU 3, NÍVEL 1"), matching the other
			' informática titles created below.
			CriaCategoriaProfissionalNaoDocente(300, "ME111", "TÉCNICO DE INFORMÁTICA DE GRAU 3, NÍVEL 1", 111, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - ESTAGIÁRIO 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 321, 1101.93, "", "", ""))
			' A one-record list is enough for this category: 321 × 3.4328 = 1101.9288, stored as
			' 1101.93.
			CriaCategoriaProfissionalNaoDocente(301, "ME112", "ESTAGIÁRIO", 112, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE MEIOS ÁUDIO-VISUAIS DE 2ª CLASSE
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 209, 717.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 218, 748.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 228, 782.68, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 249, 854.77, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(302, "ME112", "OPERADOR DE MEIOS ÁUDIO-VISUAIS DE 2ª CLASSE", 112, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE MEIOS ÁUDIO-VISUAIS DE 1ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 222, 762.08, "", "", ""))
			' The five audio-visual blocks share the same layout of five steps with a fourth
			' argument of 0. Only the integers and the derived amounts change.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 228, 782.68, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 238, 817.01, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 254, 871.93, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 269, 923.43, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(303, "ME113", "OPERADOR DE MEIOS ÁUDIO-VISUAIS DE 1ª CLASSE", 113, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE MEIOS ÁUDIO-VISUAIS PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 238, 817.01, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 249, 854.77, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 259, 889.1, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 274, 940.59, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 295, 1012.68, "", "", ""))
			' The call numbers keep rising by one per block (304 with ME114 and 114 here), so
			' inserting a new block in the middle would shift every later number if the pattern is
			' kept.
			CriaCategoriaProfissionalNaoDocente(304, "ME114", "OPERADOR DE MEIOS ÁUDIO-VISUAIS PRINCIPAL", 114, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE MEIOS ÁUDIO-VISUAIS ESPECIALISTA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 269, 923.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 280, 961.18, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 295, 1012.68, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 316, 1084.76, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 337, 1156.85, "", "", ""))
			' Amounts depend only on the integer. 316 gives 1084.76 both as step 4 here and as
			' step 1 of the ESPECIALISTA PRINCIPAL block below, and 337 gives 1156.85 in both
			' blocks.
			CriaCategoriaProfissionalNaoDocente(305, "ME115", "OPERADOR DE MEIOS ÁUDIO-VISUAIS ESPECIALISTA", 115, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE MEIOS ÁUDIO-VISUAIS ESPECIALISTA PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 316, 1084.76, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 326, 1119.1, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 337, 1156.85, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 345, 1184.32, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 360, 1235.81, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(306, "ME116", "OPERADOR DE MEIOS ÁUDIO-VISUAIS ESPECIALISTA PRINCIPAL", 116, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - MONITOR DE FORMAÇÃO PROFISSIONAL ESPECIALISTA  
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 440, 1510.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 450, 1544.76, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 465, 1596.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 485, 1664.91, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 510, 1750.73, "", "", ""))
			' The three monitor blocks are listed from the highest grade down, while their first
			' arguments still rise by one (307, 308, 309). The numbers therefore follow listing
			' order, not grade.
			CriaCategoriaProfissionalNaoDocente(307, "ME117", "MONITOR DE FORMAÇÃO PROFISSIONAL ESPECIALISTA", 117, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - MONITOR DE FORMAÇÃO PROFISSIONAL PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 380, 1304.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 385, 1321.63, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 395, 1355.96, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 415, 1424.61, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 435, 1493.27, "", "", ""))
			' 380 × 3.4328 = 1304.464, stored as 1304.46, the same value that closes the 1ª CLASSE
			' block below as its step 5.
			CriaCategoriaProfissionalNaoDocente(308, "ME118", "MONITOR DE FORMAÇÃO PROFISSIONAL PRINCIPAL", 118, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - MONITOR DE FORMAÇÃO PROFISSIONAL DE 1ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 315, 1081.33, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 325, 1115.66, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 345, 1184.32, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 360, 1235.81, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 380, 1304.46, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(309, "ME119", "MONITOR DE FORMAÇÃO PROFISSIONAL DE 1ª CLASSE", 119, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - AUXILIAR DE EDUCAÇÃO 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 175, 600.74, "", "", ""))
			' Eight steps, from 175 up to 311. 311 × 3.4328 = 1067.6008 gives the last amount,
			' 1067.6.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 189, 648.8, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 209, 717.45, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 228, 782.68, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 249, 854.77, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 269, 923.42, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 290, 995.51, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 311, 1067.6, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(310, "ME120", "AUXILIAR DE EDUCAÇÃO", 120, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - VIGILANTE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 209, 717.45, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 218, 748.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 228, 782.68, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 238, 817.01, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 249, 854.77, "", "", ""))
			' Six steps. The integers 199 to 249 repeat values already used by the audio-visual
			' and other blocks, so their amounts repeat too.
			CriaCategoriaProfissionalNaoDocente(311, "ME121", "VIGILANTE", 121, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TELEFONISTA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 133, 456.56, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 142, 487.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 165, 566.41, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 181, 621.34, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 194, 665.96, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 209, 717.45, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 228, 782.68, "", "", ""))
			' 133 × 3.4328 = 456.5624, stored as 456.56, the lowest integer used by the eight-step
			' blocks except AUXILIAR DE LIMPEZA, which starts at 123.
			CriaCategoriaProfissionalNaoDocente(312, "ME122", "TELEFONISTA", 122, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - OPERADOR DE REPROGRAFIA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 133, 456.56, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 142, 487.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 160, 549.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 184, 631.64, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 214, 734.62, "", "", ""))
			' Steps 1 to 3 reuse the TELEFONISTA integers 133, 142 and 151 and the same amounts.
			' From step 4 the two tables diverge (160 here against 165 there).
			CriaCategoriaProfissionalNaoDocente(313, "ME123", "OPERADOR DE REPROGRAFIA", 123, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA DE 2ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 114, 391.34, "", "", ""))
			' The diagnóstico e terapêutica blocks use the lowest integers in the routine: 114 ×
			' 3.4328 = 391.3392, stored as 391.34.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 119, 408.5, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 124, 425.67, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 128, 439.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 135, 463.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 145, 497.76, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(314, "ME124", "TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA DE 2ª CLASSE", 124, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA DE 1ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 128, 439.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 135, 463.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 140, 480.6, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 145, 497.76, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 155, 532.08, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 165, 566.41, "", "", ""))
			' Six steps from 128 to 165. The first step matches step 4 of the 2ª CLASSE block
			' above (128 gives 439.4).
			CriaCategoriaProfissionalNaoDocente(315, "ME125", "TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA DE 1ª CLASSE", 125, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 155, 532.08, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 165, 566.41, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 180, 617.9, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 190, 652.23, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(316, "ME126", "TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA PRINCIPAL", 126, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA ESPECIALISTA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 175, 600.74, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 185, 635.07, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 195, 669.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 205, 703.72, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 215, 738.05, "", "", ""))
			' Five steps, each integer 10 higher than the one before it (175 to 215), so the
			' amounts rise by about 34.33 each.
			CriaCategoriaProfissionalNaoDocente(317, "ME127", "TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA ESPECIALISTA", 127, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA ESPECIALISTA DE 1ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 195, 669.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 205, 703.72, "", "", ""))
			' 755.216 is the exact product 220 × 3.4328, typed with three decimals. Any rounding
			' of stored amounts is left to the callee.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 220, 755.216, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 235, 806.71, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 255, 875.36, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(318, "ME128", "TÉCNICO DE DIAGNÓSTICO E TERAPÊUTICA ESPECIALISTA DE 1ª CLASSE", 128, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE 2ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 295, 1012.68, "", "", ""))
			' 305 × 3.4328 = 1047.004, entered as 1047.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 305, 1047, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 316, 1084.76, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 337, 1156.85, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(319, "ME129", "TÉCNICO DE 2ª CLASSE", 129, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE 1ª CLASSE 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 340, 1167.15, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 355, 1218.64, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 375, 1287.3, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 415, 1424.61, "", "", ""))
			' Four steps. The last, 415 × 3.4328 = 1424.612, stored as 1424.61, matches step 4 of
			' the monitor PRINCIPAL block.
			CriaCategoriaProfissionalNaoDocente(320, "ME130", "TÉCNICO DE 1ª CLASSE", 130, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 400, 1373.12, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 420, 1441.78, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 440, 1510.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 475, 1630.58, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(321, "ME131", "TÉCNICO PRINCIPAL", 131, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO ESPECIALISTA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 460, 1579.09, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 475, 1630.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 500, 1716.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 545, 1870.88, "", "", ""))
			' 545 × 3.4328 = 1870.876, stored as 1870.88.
			CriaCategoriaProfissionalNaoDocente(322, "ME132", "TÉCNICO ESPECIALISTA", 132, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO ESPECIALISTA PRINCIPAL 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 510, 1750.73, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 560, 1922.37, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 590, 2025.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 650, 2231.32, "", "", ""))
			' Every TÉCNICO block from 2ª CLASSE to ESPECIALISTA PRINCIPAL has four steps, with
			' first integers rising from 295 to 510.
			CriaCategoriaProfissionalNaoDocente(323, "ME133", "TÉCNICO ESPECIALISTA PRINCIPAL", 133, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 1 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 332, 1139.69, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 340, 1167.15, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 370, 1270.14, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 400, 1373.12, "", "", ""))
			' The informática GRAU 1 and GRAU 2 blocks each start at the integer of the previous
			' block's step 3. For example, 370 here is step 1 of NÍVEL 2 below, and 420 there
			' becomes step 1 of NÍVEL 3.
			CriaCategoriaProfissionalNaoDocente(324, "ME134", "TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 1", 134, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 2 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 370, 1270.14, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 390, 1338.79, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 420, 1441.78, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 450, 1544.76, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(325, "ME135", "TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 2", 135, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 3 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 420, 1441.78, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 440, 1510.43, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 470, 1613.42, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 500, 1716.4, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(326, "ME136", "TÉCNICO DE INFORMÁTICA DE GRAU 1, NÍVEL 3", 136, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 2, NÍVEL 1 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 470, 1613.42, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 500, 1716.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 530, 1819.38, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 560, 1922.37, "", "", ""))
			' 530 × 3.4328 = 1819.384, stored as 1819.38.
			CriaCategoriaProfissionalNaoDocente(327, "ME137", "TÉCNICO DE INFORMÁTICA DE GRAU 2, NÍVEL 1", 137, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 2, NÍVEL 2 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 520, 1785.06, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 550, 1888.04, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 580, 1991.02, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 610, 2094.01, "", "", ""))
			CriaCategoriaProfissionalNaoDocente(328, "ME138", "TÉCNICO DE INFORMÁTICA DE GRAU 2, NÍVEL 2", 138, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - TÉCNICO DE INFORMÁTICA DE GRAU 3, NÍVEL 2 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 640, 2196.99, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 670, 2299.98, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 710, 2437.29, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 750, 2574.6, "", "", ""))
			' GRAU 3, NÍVEL 2 is created here with number 329, while GRAU 3, NÍVEL 1 was created
			' earlier with 300. Order in the script does not follow grade.
			CriaCategoriaProfissionalNaoDocente(329, "ME139", "TÉCNICO DE INFORMÁTICA DE GRAU 3, NÍVEL 2", 139, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - AUXILIAR ADMINISTRATIVO 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 128, 439.4, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 137, 470.3, "", "", ""))
			' 501.189 comes from 146 × 3.4328 = 501.1888, typed with three decimals.
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 146, 501.189, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 155, 532.09, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 184, 631.64, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 214, 734.62, "", "", ""))
			' Eight steps from 128 to 214. Steps 5 to 8 reuse the integers of steps 5 to 8 of
			' OPERADOR DE REPROGRAFIA (170, 184, 199, 214).
			CriaCategoriaProfissionalNaoDocente(330, "ME140", "AUXILIAR ADMINISTRATIVO", 140, 343.28, iescaloes)
			iescaloes.Clear()

			'CRIA - AUXILIAR DE LIMPEZA 
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 123, 422.23, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 133, 456.57, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 142, 487.46, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 160, 549.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 181, 621.34, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 189, 648.8, "", "", ""))
			' This is the last creation call. From here on, the list goes to InsereIndicesEscalao
			' instead.
			CriaCategoriaProfissionalNaoDocente(331, "ME141", "AUXILIAR DE LIMPEZA", 141, 343.28, iescaloes)
			iescaloes.Clear()


			'							   ESCALÕES  DE TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL
			'
			'								TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL DE 2ª CLASSE
			iescaloes.Add(New DTOEscaloesPessoal(0, 971, "1", 0, 259, 889.1, "", "", ""))
			' In these blocks, the second argument holds a distinct nonzero number per step (971
			' to 976 here) instead of 0. The list goes to InsereIndicesEscalao, so no category
			' number, code, title or 343.28 value travels with it. 259 × 3.4328 = 889.0952 still
			' gives the first amount, 889.1.
			iescaloes.Add(New DTOEscaloesPessoal(0, 972, "2", 0, 269, 923.42, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 973, "3", 0, 290, 995.512, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 974, "4", 0, 311, 1067.6, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 975, "5", 0, 332, 1139.69, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 976, "6", 0, 350, 1201.48, "", "", ""))
			' This call receives only the list, so the second values in the records are the only
			' per-step numbers that separate these inserts from one another.
			InsereIndicesEscalao(iescaloes)
			' The same reset as in the creation blocks, so the next insert carries only its own
			' six records.
			iescaloes.Clear()


			'								TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL DE 1ª CLASSE
			iescaloes.Add(New DTOEscaloesPessoal(0, 899, "1", 0, 175, 600.74, "", "", ""))
			' Amounts follow the same rule as the creation blocks: 184 × 3.4328 = 631.6352, stored
			' as 631.64.
			iescaloes.Add(New DTOEscaloesPessoal(0, 890, "2", 0, 184, 631.64, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 891, "3", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 892, "4", 0, 214, 734.62, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 893, "5", 0, 233, 799.84, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 894, "6", 0, 259, 889.1, "", "", ""))
			InsereIndicesEscalao(iescaloes)
			iescaloes.Clear()

			'TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL PRINCIPAL
			iescaloes.Add(New DTOEscaloesPessoal(0, 908, "1", 0, 142, 487.46, "", "", ""))
			' Eight records here, with second values 908 to 915, each paired with an integer from
			' 142 up to 233.
			iescaloes.Add(New DTOEscaloesPessoal(0, 909, "2", 0, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 910, "3", 0, 160, 549.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 911, "4", 0, 175, 600.74, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 912, "5", 0, 189, 648.8, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 913, "6", 0, 204, 700.29, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 914, "7", 0, 218, 748.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 915, "8", 0, 233, 799.84, "", "", ""))
			InsereIndicesEscalao(iescaloes)
			iescaloes.Clear()

			'TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL ESPECIALISTA
			iescaloes.Add(New DTOEscaloesPessoal(0, 917, "1", 0, 142, 487.46, "", "", ""))
			' The first four integers (142 to 170) match the AUXILIAR DE MANUTENÇÃO DE INSTALAÇÕES
			' table, so their amounts are the same.
			iescaloes.Add(New DTOEscaloesPessoal(0, 918, "2", 0, 151, 518.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 919, "3", 0, 160, 549.25, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 920, "4", 0, 170, 583.58, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 921, "5", 0, 184, 631.64, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 922, "6", 0, 199, 683.13, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 923, "7", 0, 218, 748.35, "", "", ""))
			iescaloes.Add(New DTOEscaloesPessoal(0, 924, "8", 0, 238, 817.01, "", "", ""))
			' No Clear follows, since the list is not used again after this call.
			InsereIndicesEscalao(iescaloes)

			'TÉCNICO PEFISSIONAL DE EDUCAÇÃO E TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL ESPECIALISTA PRINCIPAL
			ApagaIndiceEscalao(85)

			' These five calls pass new titles with second numbers running 84 down to 80. The
			' titles go in the same order as the five step blocks listed above, from 2ª CLASSE to
			' ESPECIALISTA PRINCIPAL. They run after ApagaIndiceEscalao(85) and after all inserts.
			MudaNomeCategoriaProfissional(14, 84, "TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL DE 2ª CLASSE")
			MudaNomeCategoriaProfissional(13, 83, "TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL DE 1ª CLASSE")
			MudaNomeCategoriaProfissional(12, 82, "TÉCNICO PROFISSIONAL DE EDUCAÇÃO PRINCIPAL")
			' The first number here is 192, while the neighbouring calls use 14, 13, 12 and 11.
			' Each call carries its own pair, so the pairs cannot be derived from one another.
			MudaNomeCategoriaProfissional(192, 81, "TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL ESPECIALISTA")
			MudaNomeCategoriaProfissional(11, 80, "TÉCNICO PROFISSIONAL DE EDUCAÇÃO ESPECIAL ESPECIALISTA PRINCIPAL")

			' A standalone title change with its own pair, 255 and 102. It runs last, and no other
			' call in this routine uses its result.
			MudaNomeCategoriaProfissional(255, 102, "MOTORISTA DE TRANSPORTES COLECTIVOS")
		End Sub

	End Class

End Namespace
