Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
''' <summary>
''' Update 2021.001 adds the units of the communication technician course, covering marketing,
''' public relations and advertising, through CriaUFCD. Every call passes the same last five
''' arguments: area code "342360", "342", the area and course names, and level 4. Only the code,
''' title and hours change from call to call.
''' </summary>
Class Misi_2021001
    Inherits MisiHelper
    Implements IUpdateBD
    ''' <summary>
    ''' IUpdateBD requires this property. Every update in this set returns BdItem.Inovar here.
    ''' </summary>
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' The getter takes no arguments and reads no state, so the same value comes back
            ' whether it is read before Run, after it, or without Run ever being called.
            Return BdItem.Inovar
        End Get
    End Property
    ''' <summary>
    ''' The sequence is zero-padded to three digits, so "2021.001" sorts before "2021.010" when
    ''' compared as text. New versions should keep that width.
    ''' </summary>
    Public Overrides Function Version() As String
        ' Under ordinal text comparison an unpadded "2021.10" would sort before "2021.9", because
        ' the sixth characters compare as '1' against '9'. The three-digit sequence keeps
        ' "2021.010" after "2021.009", and the four-digit year prefix keeps "2020.999" before
        ' "2021.001".
        Return "2021.001"
    End Function

    ''' <summary>
    ''' CreatedOn rises together with the version number across these updates. A new update should
    ''' keep both in the same order.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The six-argument constructor gives a value whose Kind is Unspecified. DateTime
            ' comparisons look only at ticks and not at Kind, so ordering this against another
            ' update's CreatedOn holds only while both are built the same way, with no conversion
            ' to UTC or local time.
            Return New DateTime(2021, 2, 15, 15, 0, 0)
        End Get
    End Property


    ''' <summary>
    ''' Run only passes pkEscola on to the base MotherRun. The steps specific to this update are in
    ''' ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run adds no checks of its own: zero, negative or unknown pkEscola values reach MotherRun
        ' unchanged, and whatever handling they get happens there. Run also catches nothing, so an
        ' exception from MotherRun goes straight to the caller of Run.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The list below has 68 calls: 19 units of 50 hours and 49 of 25, 2175 hours in all. No code
    ''' repeats within it. Codes are passed as text, so leading zeros such as the one in "0135" are
    ''' kept.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' -----------------------  2ºC -----------------------
        CriaUFCD("9826", "História da imagem", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The dash characters inside these titles are not all the same character. Any lookup by
        ' title must use exactly the one passed here.
        CriaUFCD("0135", "Design ­ comunicação e multimédia", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' ChildRun never passes pkEscola to CriaUFCD, so the arguments of all 68 calls are the
        ' same whichever school runs the update. There is no Try block here: an exception from any
        ' call stops the remaining calls and propagates to the caller, and nothing in this method
        ' undoes the units already passed to CriaUFCD before it.
        CriaUFCD("0458", "Tecnologias de fotografia e vídeo", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' Hours are passed only as the integers 25 or 50. Across the 52 calls before the
        ' entrepreneurship units, 14 carry 50 and 38 carry 25, giving 700 + 950 = 1650 hours. The
        ' last 16 calls add 525, for 2175 in all.
        CriaUFCD("9604", "Comunicação visual ­ o guião e o storyboard", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0079", "Parâmetros de conceção gráfica, estilos de grafismos pessoais e contemporâneos e realização de maquetas", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The course-name argument starts with a space before "Técnico/a", and it is identical in
        ' every call. Any code that matches on this name, and any new call added here, has to
        ' carry that leading space to agree with the rest.
        CriaUFCD("0104", "Execução de desenho vetorial", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0096", "Elementos de uma imagem corporativa", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' In all 68 calls the second argument is the first three characters of the first, with
        ' "342360" giving "342". A call that changed only one of the two would be the only one to
        ' break that pairing.
        CriaUFCD("9363", "Produção audiovisual", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0078", "Paginação, composição de texto, arquitetura do livro, desenho e arranjo gráfico da letra", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0139", "Criação e tratamento de imagens matriciais", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0099", "Conceção da linha gráfica de produtos", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9373", "Pós­produção vídeo digital – edição", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The list keeps no code order: "9826" is first, "0135" and "0458" follow, and "9827"
        ' comes only here, after "9373". The order of these calls is the only order in which
        ' CriaUFCD receives the units.
        CriaUFCD("9827", "Orçamentação e fontes de financiamento", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9828", "Plano estratégico de comunicação", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("5382", "Publicidade e marketing", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0377", "Comportamento do consumidor", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9829", "Criatividade em comunicação e publicidade", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9830", "Novas formas de publicidade", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9831", "Campanha publicitária", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9832", "Fundamentos do marketing", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' Titles are passed whole, with their own accents and capitalization, and this method
        ' neither trims nor normalizes them. A lookup by title has to use exactly these strings.
        CriaUFCD("0425", "Mercado ­ comercialização e segmentação", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9833", "Marketing­mix no produto e no serviço", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9834", "Gestão operacional de marketing", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0366", "Plano de marketing", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9214", "Marketing digital", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9835", "Comunicação interpessoal e institucional ­ princípios e práticas", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9836", "Relações públicas na estratégia das organizações", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("5441", "Comunicação institucional", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9837", "Comunicação interna, externa e integrada", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("6228", "Organização de eventos nacionais e internacionais", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' This closes the run from "9827" to "9838", which appears in ascending order but is
        ' interleaved with other units. The sequence continues with "9839" further down.
        CriaUFCD("9838", "Gestão da relação com o público", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0077", "Áreas de produção de um trabalho gráfico e géneros e processos de edição", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0082", "Técnicas de paginação", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0516", "Elaboração de materiais e de sinalética", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0140", "Fórmulas, parametros para seleção da cor, procedimentos e técnicas de retoques de imagem", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0146", "Imagem/vídeo ­ captação, registo e edição", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0384", "Merchandising", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The eleven codes from "9839" through "9849" run consecutively, and each carries 25
        ' hours, 275 hours together.
        CriaUFCD("9839", "Causas sociais em contexto publicitário", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9840", "Escrita criativa", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9841", "Estratégias de marketing de serviços", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9842", "Marketing internacional", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9843", "Trendmarketing", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9844", "Marketing social", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9845", "Marketing político", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9846", "Organização e gestão de estruturas de divulgação", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9847", "Técnicas de comunicação com o público", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9848", "Cultura organizacional e gestão da imagem", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9849", "Planeamento e gestão da comunicação de crise", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("0525", "Elaboração de planos para a gestão do protocolo em eventos", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("5386", "Direitos de autor, proteção de dados e propriedade industrial", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' Five-digit codes such as "10784" go in the same text argument as four-digit ones like
        ' "0135".
        CriaUFCD("10784", "Gestão da presença empresarial nas redes sociais", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' Compared as text, "10785" sorts before "9826" although it is the larger number, since
        ' '1' precedes '9'. Parsing the codes as integers would fix that order but turn "0135"
        ' into 135. Here the codes are only passed as written and never compared.
        CriaUFCD("10785", "Publicidade nas redes sociais", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The entrepreneurship, job-search, personal finance and workplace units from here to the
        ' end pass the same area, course and level arguments as the marketing units above.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The four entrepreneurship units "7852" to "7855" alternate 25 and 50 hours, starting
        ' with 25: 25 + 50 + 25 + 50 = 150.
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The three job-search units "8598", "8599" and "8600" are 25 hours each, 75 together.
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The six finance units "9820" to "9825" alternate 25 and 50 hours, starting with 25: 3 ×
        ' 25 + 3 × 50 = 225 hours.
        CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9821", "Produtos financeiros básicos", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9822", "Poupança – conceitos básicos", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9823", "Crédito e endividamento", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9824", "Funcionamento do sistema financeiro", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        CriaUFCD("9825", "Poupança e suas aplicações", 50, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' The last three calls use five-digit codes and 25 hours each, adding 75. With the 150, 75
        ' and 225 above, the final 16 calls total 525 hours.
        CriaUFCD("10672", "Introdução à utilização e proteção dos dados pessoais", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' This title capitalizes "Segurança", "Saúde" and "Trabalho", unlike most others, so a
        ' case-sensitive comparison against it must match that case exactly.
        CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
        ' ChildRun is a Sub and returns no count or status after this last call. The only way its
        ' own code signals trouble is by letting an exception from one of the calls pass up.
        CriaUFCD("10759", "Teletrabalho", 25, "342360", "342", "Marketing e Publicidade", " Técnico/a de Comunicação ­ Marketing, Relações Públicas e Publicidade", 4)
    End Sub

End Class
End Namespace
