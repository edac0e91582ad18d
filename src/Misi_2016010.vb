' Registers units for two qualifications by passing literal rows to CriaUFCD inside ChildRun: one
' row for 341339 and thirty-one for 761174. Run forwards the school key to the inherited
' MotherRun, while Version, Bd and CreatedOn return constants required by IUpdateBD. Every row has
' the same eight-argument shape as in the other Misi_ classes. A new unit for an existing
' qualification is added by copying a row and changing only its first three arguments.
Namespace LorroTix
Friend Class Misi_2016010
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns "2016.010", formed from the class-name suffix 2016010 by inserting a dot after the
    ''' first four digits, matching the pattern of the other version classes.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.010"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Bd
        End Get
    End Property

    ''' <summary>
    ''' Builds a fixed timestamp on each read; being made from constants, it is identical every time
    ''' the property is read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 4, 18, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Satisfies IUpdateBD.Run by handing pkEscola straight to MotherRun; no row is issued in this
    ''' method itself.
    ''' </summary>
    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' Overrides the base member of the same name. Every statement here is a CriaUFCD call with
    ''' literal arguments, so the rows are exactly what is written below.
    ''' </summary>
    Overrides Sub ChildRun(pkEscola As Integer)

        ' This is the only row for 341339 in this file. It adds unit 0416 to the Comércio
        ' qualification that Misi_2016007 already gave several units, using the same trailing
        ' arguments as those rows.
        CriaUFCD("0416", "Inventário", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        ' Start of the 761174 block. Every following row repeats the last five arguments
        ' unchanged, with fifth argument "761" taken from the first three digits of "761174". Only
        ' the unit code, title and the 25 or 50 figure vary from row to row.
        CriaUFCD("0683", "Ética e deontologia profissionais", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3239", "Acompanhamento de crianças - desenvolvimento infantil", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3240", "Acompanhamento de crianças - relacionamento empático e afetivo", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3241", "Acompanhamento de crianças - regras básicas de nutrição higiene, segurança e repouso", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3242", "Evolução e perspetivas da dinâmica familiar", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        ' Codes 3243 and 3245 to 3249 are skipped between 3242 and 3250. Each unit code appears
        ' only once in this file, so none of these rows repeats another.
        CriaUFCD("3244", "Acompanhamento de crianças - técnicas de animação", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3250", "Processo de socialização da criança", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3251", "Socialização - desenvolvimento e formas de intervenção", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3252", "Planificação e programação das atividades do quotidiano da criança", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3253", "Processo de comunicação - comportamentos comunicacionais e comunicação pedagógica da criança", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3254", "Modelos e espaços pedagógicos", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3255", "Comportamentos disfuncionais na criança", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3256", "Comportamentos disfuncionais na criança - formas de atuação", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3257", "Cuidados primários de saúde e segurança da criança", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3258", "Técnicas de animação", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3259", "Animação e dinamização de atividades lúdico-expressivas - expressão musical", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3260", "Animação e dinamização de atividades lúdico-expressivas - expressão dramática", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3261", "Atividades pedagógicas - acompanhamento, estudos e tempos livres da criança", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3262", "Acompanhamento em creches e jardins de infância - modelos pedagógicos e áreas de conteúdos de educação pré-escolar", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3263", "Técnicas de expressão e atividades práticas em creches e jardins de infância", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3264", "Técnicas de expressão e atividades práticas de creche e jardins de infância - expressão dramática", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3265", "Técnicas de expressão e atividades práticas de creche e jardins de infância - expressão musical", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3266", "Técnicas de expressão e atividades práticas de creche e jardins de infância - expressão plástica", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3267", "Saúde mental infantil", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3268", "Atividades pedagógicas em creches e jardins de infância - materiais, equipamentos e espaços", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("3269", "Atividades pedagógicas em creches e jardins de infância -  quotidiano da criança", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        ' Codes jump here from 3269 to the 9182 to 9186 run, which closes the block; the same five
        ' trailing arguments and the final 2 still apply to each of these rows.
        CriaUFCD("9182", "Enquadramento legal e princípios éticos e deontológicos no exercício da atividade de ama", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("9183", "Desenvolvimento da criança dos 0 aos 3 anos - iniciação", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("9184", "Saúde, nutrição, higiene, segurança, repouso e conforto da criança dos 0 aos 3 anos – regras básicas", 50, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        CriaUFCD("9185", "Cuidados de rotina diária e atividades promotoras do desenvolvimento da criança", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

        ' Last row of the update. A further unit for 761174 would be another call with the same
        ' last five arguments placed before End Sub.
        CriaUFCD("9186", "Modelos familiares e formas de parentalidade", 25, "761174", "761", "Serviços de Apoio a Crianças e Jovens", "Acompanhante de Crianças", 2)

    End Sub

End Class
End Namespace
