' Registers 38 entries through the inherited CriaUFCD helper for the Formacao database declared by
' Bd. Run passes control to the inherited MotherRun, ChildRun holds the list of calls, and Version
' and CreatedOn return fixed values that identify this step. Each call supplies a four-digit code,
' a title, a value of either 25 or 50, and a tail of arguments that is identical in every call, so
' the whole set goes under the same 543130, 543, Materiais and Pintor/a / Decorador/a values at
' level Profissional_2.
Namespace LorroTix
Class Misi_2019002
	Inherits MisiHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return InovarMais.Core.Shared.BdItem.Formacao
		End Get
	End Property
	Public Overrides Function Version() As String
		Return "2019.002"
	End Function
	''' <summary>
	''' Returns a fixed timestamp rather than computing one, so the value is the same on every read.
	''' </summary>
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 7, 31, 9, 30, 0)
		End Get
	End Property
	''' <summary>
	''' Passes pkEscola to MotherRun unchanged and does nothing else.
	''' </summary>
	Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	''' <summary>
	''' pkEscola is never read here, so every call below is identical whatever value is passed.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		' The first block runs through codes 2413 to 2419, then 3838, then 2421 to 2443, which
		' makes 31 calls. The third argument takes only the values 50 and 25 across the whole
		' list.
		CriaUFCD("2413", "Iniciação ao processo cerâmico", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2414", "História da cerâmica", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2415", "Preparação de materiais e superfícies de aplicação", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2416", "Desenho - traçados geométricos e construção de malhas", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2417", "Teoria da cor e perspetiva", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2418", "Reprodução de imagens", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2419", "Vidração por imersão e pulverização", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		' 3838 sits between 2419 and 2421 in the call order and takes the same tail of arguments
		' as its neighbours.
		CriaUFCD("3838", "Tecnologia da decoração cerâmica - tintas de água e materiais de baixo fogo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2421", "Iniciação às cores a água", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2422", "Filetes e tarjas - cores a água", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2423", "Decoração a pincel - cores a água", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2424", "Decoração com carimbo e esponja - cores a água", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2425", "Decoração com lápis cerâmico e pulverização - cores a água", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2426", "Técnicas de isolamento", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2427", "Sistemas especiais de decoração", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2428", "Iniciação à decoração com tintas de baixo fogo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2429", "Técnicas de cópia e reprodução de motivos - desenho à vista", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2430", "Filetes e tarjas - baixo fogo", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2431", "Decoração a pincel - baixo fogo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2432", "Decoração com esponja e carimbo - baixo fogo", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2433", "Decoração com lustrinas", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2434", "Desenho para decoração cerâmica - cores a água", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2435", "Pintura com cores a água - clássico", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2436", "Pintura com cores a água - contemporâneo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2437", "Pintura sobre vidrado cru - volumes", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2438", "Pintura sobre vidrado cru - planos", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2439", "Desenho para decoração cerâmica - baixo fogo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2440", "Pintura com tintas de baixo fogo - clássico", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2441", "Pintura com tintas de baixo fogo - contemporâneo", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("2442", "Decoração com lustrinas e metais preciosos", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		' The shared tail of arguments is written out literally in each of the 38 calls, so
		' changing the group, area or level means editing every line.
		CriaUFCD("2443", "Decoração combinada com materiais de baixo fogo", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)

		' Four more codes, 7852 to 7855, use the same tail of arguments, so they go under the same
		' values as the block above.
		CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)

		' The last three codes, 8598 to 8600, all pass 25 as the third argument and end the list.
		CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)
		CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "543130", "543", "Materiais", "Pintor/a / Decorador/a", MisiFuncoes.eNivelUFCD.Profissional_2)

	End Sub

End Class
End Namespace
