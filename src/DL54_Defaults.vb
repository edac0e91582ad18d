' Builds new in-memory default catalogues for a given school year. The first is a flat list of
' fifteen measures in three groups of five. The second is a dictionary that maps six accommodation
' categories to their accommodation lists. Nothing here reads from or writes to a database, and
' the year passed in is copied into every created object. Each call constructs new lists and
' objects, so callers may change or save the results without affecting later calls. The
' two-argument categories overload stamps every category and accommodation with the given measure
' id, and the one-argument overload passes 0.
Imports LorroTix.IdentOrmModel

Namespace LorroTix
Public Class DL54_Defaults

#Region "DefaultValues OMS"
    ''' <summary>
    ''' Returns the fifteen measures in creation order. Each group shares its first constructor
    ''' argument (1, 2 or 3). The fourth argument restarts in each group (1–5, then 201–205, then
    ''' 301–305), while the fifth runs on from 1 to 15 across all groups; for example, the first
    ''' item of group 2 gets 201 and 6. A new measure has to keep both numbering schemes consistent.
    ''' </summary>
    Public Shared Function DefaultMedidasOficiais(anoLetivo As Integer) As List(Of DL54_Medida)

        Dim defaultMedidas As New List(Of DL54_Medida)
        ' The third argument is True for every measure in this list.
        defaultMedidas.Add(New DL54_Medida(1, "Diferenciação pedagógica", True, 1, 1, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(1, "Acomodações curriculares", True, 2, 2, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(1, "Enriquecimento curricular", True, 3, 3, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(1, "Promoção do comportamento pró-social", True, 4, 4, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(1, "Intervenção com foco académico ou comportamental em pequenos grupos", True, 5, 5, anoLetivo))

        ' Group 2 starts a new hundreds range at 201 but carries the running sequence on at 6,
        ' after item 5 of group 1.
        defaultMedidas.Add(New DL54_Medida(2, "Percursos curriculares diferenciados", True, 201, 6, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(2, "Adaptações curriculares não significativas", True, 202, 7, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(2, "Apoio psicopedagógico", True, 203, 8, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(2, "Antecipação e o reforço das aprendizagens", True, 204, 9, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(2, "Apoio tutorial", True, 205, 10, anoLetivo))

        ' Group 3 likewise uses 301–305, while the running sequence continues from 11 to 15.
        defaultMedidas.Add(New DL54_Medida(3, "Frequência do ano de escolaridade por disciplinas", True, 301, 11, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(3, "Adaptações curriculares significativas", True, 302, 12, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(3, "Plano individual de transição", True, 303, 13, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(3, "Desenvolvimento de metodologias e estratégias de ensino estruturado", True, 304, 14, anoLetivo))
        defaultMedidas.Add(New DL54_Medida(3, "Desenvolvimento de competências de autonomia pessoal e social", True, 305, 15, anoLetivo))

        ' List order is the insertion order above, so each measure's position matches its running
        ' number 1 to 15.
        Return defaultMedidas
    End Function

    ''' <summary>
    ''' Delegates with 0 as the measure id, so every category and accommodation it returns is
    ''' stamped with 0 in that field.
    ''' </summary>
    Public Shared Function DefaultCategoriasEAcomodacoesOficiais(anoLetivo As Integer) As Dictionary(Of DL54_AcomodacaoCategoria, List(Of DL54_Acomodacao))
        Return DefaultCategoriasEAcomodacoesOficiais(anoLetivo, 0)
    End Function

    ''' <summary>
    ''' Builds six categories, numbered 1 to 6 by each category's third argument, and pairs each one
    ''' with a new list of accommodations. Every accommodation's first argument repeats its
    ''' category's number, and its fourth argument restarts at 1 inside each category; category 4,
    ''' for example, holds items 4/1 to 4/12. The lists hold 4, 12, 12, 12, 3 and 6 items.
    ''' Dictionary.Add throws ArgumentException on a duplicate key, so any added category must not
    ''' equal an existing key.
    ''' </summary>
    Public Shared Function DefaultCategoriasEAcomodacoesOficiais(anoLetivo As Integer, idMedidaAcomodacoes As Integer) As Dictionary(Of DL54_AcomodacaoCategoria, List(Of DL54_Acomodacao))
        ' Keys are added in the order 1 to 6, and the dictionary is returned as built.
        Dim defaultACat As New Dictionary(Of DL54_AcomodacaoCategoria, List(Of DL54_Acomodacao))

        ' Category 1 holds four items, and each list is filled before its category object is
        ' created and the pair is added.
        Dim defaultAcomodacoes As New List(Of DL54_Acomodacao)
        defaultAcomodacoes.Add(New DL54_Acomodacao(1, "Sentar o aluno de frente para o quadro", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes.Add(New DL54_Acomodacao(1, "Sentar o aluno perto do professor/apresentação", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes.Add(New DL54_Acomodacao(1, "Ficar de pé junto ao aluno quando está a dar orientações/apresentação", True, 3, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes.Add(New DL54_Acomodacao(1, "Sentar o aluno junto de um colega modelo positivo", True, 4, anoLetivo, idMedidaAcomodacoes))
        ' Only the shared number 1 and the pairing in the dictionary link this category to the
        ' items above it.
        Dim defaultCat As New DL54_AcomodacaoCategoria("Localização do aluno na sala de aula", True, 1, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat, defaultAcomodacoes)

        ' Category 2 holds twelve items, numbered 2/1 through 2/12.
        Dim defaultAcomodacoes2 As New List(Of DL54_Acomodacao)
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Facultar pistas visuais/gráficos/pré e pós organizadores", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Assegurar-se que as orientações são compreendidas", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Facultar exemplo do produto final", True, 3, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Facultar esboços escritos/notas orientadoras/notas impressas", True, 4, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Segmentar apresentações longas", True, 5, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Ensinar através de abordagens multissensoriais/manipulativas", True, 6, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Verificar oralmente a compreensão dos pontos-chave", True, 7, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Escrever os pontos-chave no quadro", True, 8, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Facultar tempo para responder a perguntas", True, 9, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Ensinar o vocabulário previamente", True, 10, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Modelar/demonstrar/simular conceitos", True, 11, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes2.Add(New DL54_Acomodacao(2, "Usar o computador para apoiar o ensino", True, 12, anoLetivo, idMedidaAcomodacoes))
        Dim defaultCat2 As New DL54_AcomodacaoCategoria("Apresentação do conteúdo", True, 2, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat2, defaultAcomodacoes2)

        ' Category 3 also holds twelve items, and their first argument of 3 places them in this
        ' category, not in category 2.
        Dim defaultAcomodacoes3 As New List(Of DL54_Acomodacao)
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Facultar pistas visuais/gráficos/pré e pós organizadores", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Assegurar-se que as orientações são compreendidas", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Facultar exemplo do produto final", True, 3, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Facultar esboços escritos/notas orientadoras/notas impressas", True, 4, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Segmentar apresentações longas", True, 5, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Ensinar através de abordagens multissensoriais/manipulativas", True, 6, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Verificar oralmente a compreensão dos pontos-chave", True, 7, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Escrever os pontos-chave no quadro", True, 8, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Facultar tempo para responder a perguntas", True, 9, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Ensinar o vocabulário previamente", True, 10, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Modelar/demonstrar/simular conceitos", True, 11, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes3.Add(New DL54_Acomodacao(3, "Usar o computador para apoiar o ensino", True, 12, anoLetivo, idMedidaAcomodacoes))
        Dim defaultCat3 As New DL54_AcomodacaoCategoria("Tarefas e fichas de trabalho", True, 3, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat3, defaultAcomodacoes3)

        Dim defaultAcomodacoes4 As New List(Of DL54_Acomodacao)

        ' Category 4 holds twelve items, numbered 4/1 through 4/12.
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir a consulta de apontamentos/notas", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Usar preferencialmente itens de escolha múltipla", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir aos alunos responder através de um gravador", True, 3, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Utilizar testes curtos em vez de longos", True, 4, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Usar testes orais", True, 5, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir aos alunos escrever na folha de teste", True, 6, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir tempo extra no teste", True, 7, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir a realização do teste em outro local", True, 8, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir a realização do teste num outro horário (flexibilização)", True, 9, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Facultar o teste em outro formato", True, 10, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir que o aluno responda através de computador", True, 11, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes4.Add(New DL54_Acomodacao(4, "Permitir a transcrição do teste", True, 12, anoLetivo, idMedidaAcomodacoes))

        Dim defaultCat4 As New DL54_AcomodacaoCategoria("Testes", True, 4, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat4, defaultAcomodacoes4)

        Dim defaultAcomodacoes5 As New List(Of DL54_Acomodacao)
        ' Category 5 is the shortest list, with three items.
        defaultAcomodacoes5.Add(New DL54_Acomodacao(5, "Treinar competências organizativas", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes5.Add(New DL54_Acomodacao(5, "Utilizar um bloco de notas com as tarefas e trabalhos de casa/planeamento", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes5.Add(New DL54_Acomodacao(5, "Permitir pausas em tarefas longas", True, 3, anoLetivo, idMedidaAcomodacoes))
        Dim defaultCat5 As New DL54_AcomodacaoCategoria("Competências organizativas", True, 5, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat5, defaultAcomodacoes5)


        Dim defaultAcomodacoes6 As New List(Of DL54_Acomodacao)
        ' Category 6 holds six items and is the last pair added before the dictionary is returned.
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Utilizar estratégias de autodeterminação", True, 1, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Utilizar regras simples e claras", True, 2, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Assinalar as respostas certas, não as erradas", True, 3, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Implementar um sistema de gestão de comportamento", True, 4, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Permitir saídas/entradas da sala de aula/pequenas pausas", True, 5, anoLetivo, idMedidaAcomodacoes))
        defaultAcomodacoes6.Add(New DL54_Acomodacao(6, "Utilizar semanalmente instrumentos para registo do comportamento", True, 6, anoLetivo, idMedidaAcomodacoes))
        Dim defaultCat6 As New DL54_AcomodacaoCategoria("Comportamento", True, 6, anoLetivo, idMedidaAcomodacoes)
        defaultACat.Add(defaultCat6, defaultAcomodacoes6)


        ' Returns six key/list pairs, so callers reach each list through its category object.
        Return defaultACat
    End Function
#End Region
End Class
End Namespace
