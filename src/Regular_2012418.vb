' Builds four bachelor-degree curricula and their disciplines for one school as a database update
' step. DoWork creates each curriculum through the inherited CriaCurriculoLicenciatura and, only
' when that succeeds, passes the course's hard-coded Disciplina array to
' CriaDisciplinaAndAddToCurso. That method picks an id for each entry and hands it to
' CriaDisciplinaAndAddToCursos. That method looks the discipline up by name or creates it with an
' abbreviation from TryGetSiglaFromNome, then writes the curricular matrix row through
' RegularLicenciaturaHelper. Two counters carry through the whole run: the course id, raised after
' each created curriculum, and the discipline id, passed by reference so numbering carries on from
' one course to the next.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Shared.Utility
Namespace LorroTix
''' <summary>
''' Combines the RegularHelper base, whose ChildRun hook this class overrides, with the IUpdateBD
''' contract, whose Bd, CreatedOn and Run members it supplies.
''' </summary>
Friend Class Regular_2012418
    Inherits RegularHelper
    Implements IUpdateBD

#Region "PROPRIEDADES QUE TÊM DE SER IMPLEMENTADAS"
    ''' <summary>
    ''' All records in this step go to the GalmelioEscola database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.GalmelioEscola
        End Get
    End Property

    ''' <summary>
    ''' Fixed version label for this step, supplied through the base class's overridable Version
    ''' function.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.418"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Constant timestamp built fresh on each call, so every read returns the same value.
            Return New DateTime(2021, 12, 3, 11, 44, 0)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Entry point from the IUpdateBD contract; it does no work itself and passes the school key to
    ''' the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Override of the base hook; all curriculum and discipline creation for the school starts here
    ''' and goes into DoWork.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        DoWork(pkEscola)
    End Sub

    Private Sub DoWork(pkEscola As Integer)
        ' First course id to use. It only advances after a curriculum is actually created, so if a
        ' creation returns False the next course is tried with the same id.
        Dim idCurso As Integer = 685
        ' First id for newly created disciplines. It is passed ByRef below, so after one course
        ' uses its ids, the next course continues from where that one stopped rather than starting
        ' again at this value.
        Dim idDisciplina As Integer = 1141

        'Gestão Comercial e Marketing
        If CriaCurriculoLicenciatura("Gestão Comercial e Marketing", "Gestão Comercial e Marketing", idCurso) Then
            ' Disciplines are attached only when the curriculum was created; a False result skips
            ' this course's whole list, so none of its disciplines are created or linked.
            CriaDisciplinaAndAddToCurso(idDisciplina, GetDisciplinasCursoGestaoComercialMarketing, pkEscola, idCurso)
            ' Incremented only after the disciplines are linked, because
            ' CriaDisciplinaAndAddToCurso must still receive the id of the course just created.
            idCurso = idCurso + 1
        End If

        'Engenharia Informatica e Multimédia
        If CriaCurriculoLicenciatura("Engenharia Informatica e Multimédia", "Engenharia Informatica e Multimédia", idCurso) Then
            CriaDisciplinaAndAddToCurso(idDisciplina, GetDisciplinasCursoEngInformaticaMultimedia, pkEscola, idCurso)
            idCurso = idCurso + 1
        End If

        'Engenharia Agronómica
        If CriaCurriculoLicenciatura("Engenharia Agronómica", "Engenharia Agronómica", idCurso) Then
            CriaDisciplinaAndAddToCurso(idDisciplina, GetDisciplinasCursoEngAgronomica, pkEscola, idCurso)
            idCurso = idCurso + 1
        End If

        'Gestão  Financeira e Contabilidade
        If CriaCurriculoLicenciatura("Gestão  Financeira e Contabilidade", "Gestão  Financeira e Contabilidade", idCurso) Then
            CriaDisciplinaAndAddToCurso(idDisciplina, GetDisciplinasCursoGestaoFinanceiraContabilidade, pkEscola, idCurso)
            idCurso = idCurso + 1
        End If

    End Sub

    ''' <summary>
    ''' Walks one course's list in array order, so the order of entries in the Get functions decides
    ''' which new ids they receive. Entries with a preset Id keep it; entries with Id 0 take the
    ''' current idDisciplina. Example: starting at 1141, the first two Gestão Comercial entries keep
    ''' 13 and 14, and Introdução à Gestão is the first to take 1141.
    ''' </summary>
    Private Sub CriaDisciplinaAndAddToCurso(ByRef idDisciplina As Integer, discips As Regular_2012418.Disciplina(), pkEscola As Integer, idCurso As Integer)

        For Each discp As Disciplina In discips

            ' The last argument requests name lookup or creation only for entries without a preset
            ' Id. Preset ones are linked straight into the matrix under their IdGrupo, which
            ' places the two entries sharing IdGrupo 25 in semester 1 into the same group.
            CriaDisciplinaAndAddToCursos(If(discp.Id = 0, idDisciplina, discp.Id), discp.Nome, discp.Horas, discp.Ano, discp.Semestre, discp.ECTS, pkEscola, {idCurso}, discp.IdGrupo, discp.Id = 0)

            ' The counter advances once for each Id 0 entry, whether the later lookup found an
            ' existing discipline or a new one was created with that id. Entries with a preset Id
            ' never take a number.
            If discp.Id = 0 Then idDisciplina += 1

        Next

    End Sub

    ''' <summary>
    ''' Settles the discipline id, then writes one curricular matrix and distribution row for each
    ''' course in cursos, with hours turned into lesson counts. Only the lookup-or-create step
    ''' depends on tryCriaDisciplina; the matrix write happens in every case.
    ''' </summary>
    Private Sub CriaDisciplinaAndAddToCursos(idDiscip As Integer, nome As String, horas As Double, ano As AnoLicenciatura, semestre As Integer, ects As Double, pkEscola As Integer, cursos As IEnumerable(Of Integer), grupoOpcao As Integer, tryCriaDisciplina As Boolean)

        ' Starts from the caller's id and is replaced below only when a discipline with the same
        ' name already exists.
        Dim idDisciplina As Integer = idDiscip
        If tryCriaDisciplina Then
            ' The lookup uses the trimmed name, and a result of 0 is taken as not found.
            Dim discipInt As Integer = GetIDDisciplinaSeExistir(Trim(nome))

            If discipInt = 0 Then
                ' The same generated abbreviation is passed in two argument positions of
                ' CriaDisciplina.
                Dim sigla As String = TryGetSiglaFromNome(nome)
                Me.CriaDisciplina(idDisciplina, nome, sigla, sigla, 1, False)
            Else
                ' An existing id takes the place of the candidate, so a name that is already
                ' present is linked rather than created again.
                idDisciplina = discipInt
            End If
        End If
        ' Hours divided by 15, kept fractional: 135 hours gives 9, and 96 hours gives 6.4.
        Dim numeroAulas As Double = (horas / 15)
        ' Rounded to a whole number with midpoints going away from zero. For example, 96/15 = 6.4
        ' gives 6 and 99/15 = 6.6 gives 7. An exact 6.5 would give 7 rather than the 6 that
        ' default banker's rounding returns.
        Dim numeroAulasSemanais As Integer = CInt(Math.Round(numeroAulas, MidpointRounding.AwayFromZero))
        ' Here cursos is always the one-element array built by CriaDisciplinaAndAddToCurso, so
        ' this loop runs once per discipline.
        For Each idCurso In cursos
            ' Every row gets the same fixed type strings, and both the fractional numeroAulas and
            ' the rounded weekly count are passed on.
            RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(idCurso, idDisciplina, grupoOpcao, "Teórico/Prática", "Coletiva", numeroAulas, ano, semestre, numeroAulasSemanais, pkEscola)
        Next

    End Sub


    Private Function TryGetSiglaFromNome(nome As String) As String
        ' Null, empty or blank names are returned unchanged instead of going through the word
        ' loop.
        If String.IsNullOrWhiteSpace(nome) Then
            Return nome
        End If
        Dim retVal As String = ""
        Dim trimmedText = Trim(nome)
        ' Splitting on a single space means repeated spaces produce empty words, which the length
        ' check below discards.
        Dim words() = trimmedText.Split(" ")
        For Each word As String In words
            ' The comparison is exact and case-sensitive, so only these two numerals keep their
            ' form. "III" is longer than two characters and becomes "I.", so "Fiscalidade III"
            ' yields "F.I." while "Fiscalidade I" yields "F.I".
            If word = "I" OrElse word = "II" Then
                retVal &= word
            Else
                If word.Length <= 2 Then
                    Continue For
                End If
                ' Only the first character is used, so punctuation later in the word, as in
                ' E-Commerce or Forragens:, does not affect the result.
                retVal &= (word.First & ".").ToUpper.ToString
            End If
        Next
        Return retVal
    End Function


#Region "LISTAS DE DISCIPLINAS ENVIADAS POR MAIL/EM WORD"
    ''' <summary>
    ''' Gestão Comercial e Marketing plan. Semesters are numbered 1 to 8 across the four years
    ''' rather than starting again each year. The Inglês and Francês entries carry preset Ids and
    ''' share an IdGrupo per semester (25, 26, 43), so each pair is linked as one group in that
    ''' semester. Every other entry gets its id from the running counter.
    ''' </summary>
    Private Function GetDisciplinasCursoGestaoComercialMarketing() As Disciplina()
        Dim myDiscips As Disciplina() = {
            New Disciplina("Inglês", AnoLicenciatura.Primeiro, 1, 135, 9) With {.Id = 13, .IdGrupo = 25},
            New Disciplina("Francês", AnoLicenciatura.Primeiro, 1, 135, 9) With {.Id = 14, .IdGrupo = 25},
            New Disciplina("Introdução à Gestão", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Fundamentos de Marketing I", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Fundamentos de Economia", AnoLicenciatura.Primeiro, 1, 96, 9),
            New Disciplina("Métodos Quantitativos", AnoLicenciatura.Primeiro, 1, 99, 9),
            New Disciplina("Inglês", AnoLicenciatura.Primeiro, 2, 135, 9) With {.Id = 13, .IdGrupo = 26},
            New Disciplina("Francês", AnoLicenciatura.Primeiro, 2, 135, 9) With {.Id = 14, .IdGrupo = 26},
            New Disciplina("Fundamentos de Marketing II", AnoLicenciatura.Primeiro, 2, 135, 9),
            New Disciplina("Estratégia e Planeamento Comercial", AnoLicenciatura.Primeiro, 2, 135, 9),
            New Disciplina("Psicossociologia", AnoLicenciatura.Primeiro, 2, 96, 9),
            New Disciplina("Contabilidade Financeira", AnoLicenciatura.Primeiro, 2, 99, 9),
            New Disciplina("Inglês", AnoLicenciatura.Segundo, 3, 135, 9) With {.Id = 13, .IdGrupo = 43},
            New Disciplina("Francês", AnoLicenciatura.Segundo, 3, 135, 9) With {.Id = 14, .IdGrupo = 43},
            New Disciplina("Comportamento do Consumidor", AnoLicenciatura.Segundo, 3, 125, 9),
            New Disciplina("Gestão do Produto e Preço I", AnoLicenciatura.Segundo, 3, 125, 9),
            New Disciplina("Cálculo Financeiro", AnoLicenciatura.Segundo, 3, 126, 9),
            New Disciplina("Marketing Relacional", AnoLicenciatura.Segundo, 3, 99, 9),
            New Disciplina("Contabilidade de Gestão Orçamental", AnoLicenciatura.Segundo, 4, 135, 9),
            New Disciplina("Direito Aplicado ao Marketing", AnoLicenciatura.Segundo, 4, 135, 9),
            New Disciplina("Direito Empresarial", AnoLicenciatura.Segundo, 4, 99, 9),
            New Disciplina("Gestão do Produto e Preço II", AnoLicenciatura.Segundo, 4, 135, 9),
            New Disciplina("Estatística", AnoLicenciatura.Segundo, 4, 96, 9),
            New Disciplina("Direito Fiscal", AnoLicenciatura.Terceiro, 5, 155, 9),
            New Disciplina("Gestão da Força de Vendas", AnoLicenciatura.Terceiro, 5, 155, 9),
            New Disciplina("Inovação e Empreendedorismo", AnoLicenciatura.Terceiro, 5, 145, 9),
            New Disciplina("Técnicas de Negociação I", AnoLicenciatura.Terceiro, 5, 145, 9),
            New Disciplina("Sistemas de Informação para a Gestão", AnoLicenciatura.Terceiro, 6, 135, 9),
            New Disciplina("Gestão de Recursos Humanos", AnoLicenciatura.Terceiro, 6, 135, 9),
            New Disciplina("Técnicas de Comunicação", AnoLicenciatura.Terceiro, 6, 97, 9),
            New Disciplina("Liderança e Gestão de Equipas", AnoLicenciatura.Terceiro, 6, 98, 9),
            New Disciplina("Técnicas de Negociação II", AnoLicenciatura.Terceiro, 6, 135, 9),
            New Disciplina("Estudos de Mercado I", AnoLicenciatura.Quarto, 7, 155, 9),
            New Disciplina("Marketing e Comércio", AnoLicenciatura.Quarto, 7, 155, 9),
            New Disciplina("Logística", AnoLicenciatura.Quarto, 7, 145, 9),
            New Disciplina("Distribuição e Merchandising", AnoLicenciatura.Quarto, 7, 145, 9),
            New Disciplina("Estudos de Mercado II", AnoLicenciatura.Quarto, 8, 151, 9),
            New Disciplina("E-Commerce", AnoLicenciatura.Quarto, 8, 149, 9),
            New Disciplina("Estágio", AnoLicenciatura.Quarto, 8, 300, 9)
        }
        Return myDiscips
    End Function

    ''' <summary>
    ''' Engenharia Informatica e Multimédia plan. No entry has a preset Id, so every entry goes
    ''' through name lookup or creation and advances the discipline counter.
    ''' </summary>
    Private Function GetDisciplinasCursoEngInformaticaMultimedia() As Disciplina()
        Dim myDiscips As Disciplina() = {
            New Disciplina("Matemática Aplicada à Engenharia", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Matemática Discreta e Programação I", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Modelação de Ambientes Virtuais", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Tecnologias de Informação", AnoLicenciatura.Primeiro, 1, 96, 9),
            New Disciplina("Sensores e Actuadores", AnoLicenciatura.Primeiro, 1, 99, 9),
            New Disciplina("Matemática para Computação Gráfica", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Matemática Discreta e Programação II", AnoLicenciatura.Primeiro, 2, 120, 9),
            New Disciplina("Processamento Digital de Sinais", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Computação Fisica", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Raciocínio Probabilístico e Simulação", AnoLicenciatura.Primeiro, 2, 81, 9),
            New Disciplina("Modelação e Programação", AnoLicenciatura.Primeiro, 2, 84, 9),
            New Disciplina("Comunicações e Processamento de Sinais", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Fundamentos de Sistemas Operativos I", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Produção de Conteúdos Multimédia", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Modelação e Simulação de Sistemas Naturais", AnoLicenciatura.Segundo, 3, 96, 9),
            New Disciplina("Economia e Gestão de Projecto", AnoLicenciatura.Segundo, 3, 99, 9),
            New Disciplina("Sistemas de Gestão", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Fundamentos de Sistemas Operativos II", AnoLicenciatura.Segundo, 4, 120, 9),
            New Disciplina("Inteligência Artificial para Sistemas Autónomos", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Codificação de Sinais Multimédia", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Infraestruturas Computacionais Distribuidas", AnoLicenciatura.Segundo, 4, 81, 9),
            New Disciplina("Redes de Computadores", AnoLicenciatura.Segundo, 4, 84, 9),
            New Disciplina("Animação em Ambientes Virtuais", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Processamento de Imagem e Visão", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Redes de Internet I", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Aprendizagem Automática", AnoLicenciatura.Terceiro, 5, 96, 9),
            New Disciplina("Sistemas de Bases de Dados", AnoLicenciatura.Terceiro, 5, 99, 9),
            New Disciplina("Sistemas de Telecomunicações", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Redes e Serviços de Comunicação Multimédia", AnoLicenciatura.Terceiro, 6, 120, 9),
            New Disciplina("Redes de Internet II", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Sistemas Multimédia para a Internet", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Tecnologias Avançadas de Redes", AnoLicenciatura.Terceiro, 6, 81, 9),
            New Disciplina("Interacção em Ambientes Virtuais", AnoLicenciatura.Terceiro, 6, 84, 9),
            New Disciplina("Redes de Acesso I", AnoLicenciatura.Quarto, 7, 135, 9),
            New Disciplina("Desenvolvimento de Aplicações Móveis", AnoLicenciatura.Quarto, 7, 232, 9),
            New Disciplina("Comunicação Visual", AnoLicenciatura.Quarto, 7, 233, 9),
            New Disciplina("Tecnologia e Programação Web", AnoLicenciatura.Quarto, 7, 233, 9),
            New Disciplina("Redes de Acesso II", AnoLicenciatura.Quarto, 8, 120, 9),
            New Disciplina("Projecto de Curso", AnoLicenciatura.Quarto, 8, 180, 9),
            New Disciplina("Simulação Empresarial/Estágio", AnoLicenciatura.Quarto, 8, 300, 9)
        }
        Return myDiscips
    End Function

    ''' <summary>
    ''' Engenharia Agronómica plan. Projecto de Curso appears as two entries, in semesters 7 and 8;
    ''' each is looked up by name separately and linked as its own matrix row with its own hours.
    ''' </summary>
    Private Function GetDisciplinasCursoEngAgronomica() As Disciplina()
        Dim myDiscips As Disciplina() = {
            New Disciplina("Física I", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Química I", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Biologia Celular e Microbiologia", AnoLicenciatura.Primeiro, 1, 135, 9),
            New Disciplina("Análise Sociológica", AnoLicenciatura.Primeiro, 1, 96, 9),
            New Disciplina("Álgebra Linear", AnoLicenciatura.Primeiro, 1, 99, 9),
            New Disciplina("Física II", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Química II", AnoLicenciatura.Primeiro, 2, 120, 9),
            New Disciplina("Análise Matemática", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Botânica e Zoologia", AnoLicenciatura.Primeiro, 2, 105, 9),
            New Disciplina("Química Orgânica e Bioquímica", AnoLicenciatura.Primeiro, 2, 81, 9),
            New Disciplina("Organização da Produção Agrícola e Pecuária", AnoLicenciatura.Primeiro, 2, 84, 9),
            New Disciplina("Estatística I", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Recursos Hídricos", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Solos", AnoLicenciatura.Segundo, 3, 135, 9),
            New Disciplina("Climatologia e Agrometeorologia", AnoLicenciatura.Segundo, 3, 96, 9),
            New Disciplina("Biologia Funcional", AnoLicenciatura.Segundo, 3, 99, 9),
            New Disciplina("Estatística II", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Zootecnia", AnoLicenciatura.Segundo, 4, 120, 9),
            New Disciplina("Nutrição Vegetal, Fertilidade do Solo e Fertilização", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Geomática", AnoLicenciatura.Segundo, 4, 105, 9),
            New Disciplina("Economia", AnoLicenciatura.Segundo, 4, 81, 9),
            New Disciplina("Pastagens e Forragens: Produção, Conservação e Beneficiação", AnoLicenciatura.Segundo, 4, 84, 9),
            New Disciplina("Protecção de Plantas I", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Ecologia I", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Agricultura I", AnoLicenciatura.Terceiro, 5, 135, 9),
            New Disciplina("Sistemas de Produção Hortícola, Frutícola e Vitícola I", AnoLicenciatura.Terceiro, 5, 96, 9),
            New Disciplina("Viticultura I", AnoLicenciatura.Terceiro, 5, 99, 9),
            New Disciplina("Qualidade e Segurança Alimentar", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Protecção de Plantas II", AnoLicenciatura.Terceiro, 6, 120, 9),
            New Disciplina("Ecologia II", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Agricultura II", AnoLicenciatura.Terceiro, 6, 105, 9),
            New Disciplina("Sistemas de Produção Hortícola, Frutícola e Vitícola II", AnoLicenciatura.Terceiro, 6, 81, 9),
            New Disciplina("Viticultura II", AnoLicenciatura.Terceiro, 6, 84, 9),
            New Disciplina("Gestão I", AnoLicenciatura.Quarto, 7, 155, 9),
            New Disciplina("Gestão e Marketing", AnoLicenciatura.Quarto, 7, 155, 9),
            New Disciplina("Projecto de Curso", AnoLicenciatura.Quarto, 7, 145, 9),
            New Disciplina("Seminário", AnoLicenciatura.Quarto, 7, 145, 9),
            New Disciplina("Gestão II", AnoLicenciatura.Quarto, 8, 140, 9),
            New Disciplina("Projecto de Curso", AnoLicenciatura.Quarto, 8, 160, 9),
            New Disciplina("Simulação Empresarial/Estágio", AnoLicenciatura.Quarto, 8, 300, 9)
        }
        Return myDiscips
    End Function


    ''' <summary>
    ''' Gestão Financeira e Contabilidade plan. Names repeated in different semesters, such as
    ''' Gestão Financeira da Empresa and Projeto de Curso, produce one matrix row per semester, each
    ''' with its own hours.
    ''' </summary>
    Private Function GetDisciplinasCursoGestaoFinanceiraContabilidade() As Disciplina()
        Dim myDiscips As Disciplina() = {
            New Disciplina("Contabilidade Financeira I", AnoLicenciatura.Primeiro, 1, 150, 9),
            New Disciplina("Introdução à Economia", AnoLicenciatura.Primeiro, 1, 100, 9),
            New Disciplina("Introdução ao pensamento contemporâneo", AnoLicenciatura.Primeiro, 1, 107, 9),
            New Disciplina("Inglês para Negócios", AnoLicenciatura.Primeiro, 1, 109, 9),
            New Disciplina("Matemática I", AnoLicenciatura.Primeiro, 1, 134, 9),
            New Disciplina("Contabilidade Financeira II", AnoLicenciatura.Primeiro, 2, 130, 9),
            New Disciplina("Organização e Estrutura da Empresa", AnoLicenciatura.Primeiro, 2, 99, 9),
            New Disciplina("Calculo Financeiro", AnoLicenciatura.Primeiro, 2, 133, 9),
            New Disciplina("Fiscalidade I", AnoLicenciatura.Primeiro, 2, 104, 9),
            New Disciplina("Matemática II", AnoLicenciatura.Primeiro, 2, 134, 9),
            New Disciplina("Contabilidade de Custos", AnoLicenciatura.Segundo, 3, 130, 9),
            New Disciplina("Sistemas de Informação na Empresa", AnoLicenciatura.Segundo, 3, 99, 9),
            New Disciplina("Direito no Trabalho", AnoLicenciatura.Segundo, 3, 133, 9),
            New Disciplina("Noções Fundamentais de Direito", AnoLicenciatura.Segundo, 3, 104, 9),
            New Disciplina("Estatística I", AnoLicenciatura.Segundo, 3, 134, 9),
            New Disciplina("Contabilidade de Custos II", AnoLicenciatura.Segundo, 4, 130, 9),
            New Disciplina("Auditoria Financeira", AnoLicenciatura.Segundo, 4, 99, 9),
            New Disciplina("Direito Empresarial", AnoLicenciatura.Segundo, 4, 133, 9),
            New Disciplina("Fiscalidade II", AnoLicenciatura.Segundo, 4, 104, 9),
            New Disciplina("Estatística II", AnoLicenciatura.Segundo, 4, 134, 9),
            New Disciplina("Gestão Financeira da Empresa", AnoLicenciatura.Terceiro, 5, 140, 9),
            New Disciplina("Psicossociologia das Organizações", AnoLicenciatura.Terceiro, 5, 145, 9),
            New Disciplina("Contabilidade Pública", AnoLicenciatura.Terceiro, 5, 107, 9),
            New Disciplina("Auditoria Financeira II", AnoLicenciatura.Terceiro, 5, 104, 9),
            New Disciplina("Fiscalidade Internacional", AnoLicenciatura.Terceiro, 5, 104, 9),
            New Disciplina("Gestão Financeira da Empresa", AnoLicenciatura.Terceiro, 6, 135, 9),
            New Disciplina("Teoria da Contabilidade Financeira", AnoLicenciatura.Terceiro, 6, 106, 9),
            New Disciplina("Fiscalidade III", AnoLicenciatura.Terceiro, 6, 104, 9),
            New Disciplina("Consolidação de contas", AnoLicenciatura.Terceiro, 6, 130, 9),
            New Disciplina("Controlo de Gestão", AnoLicenciatura.Terceiro, 6, 125, 9),
            New Disciplina("Projeto de Curso", AnoLicenciatura.Quarto, 7, 384, 9),
            New Disciplina("Distribuição e logística", AnoLicenciatura.Quarto, 7, 216, 9),
            New Disciplina("Empreendedorismo", AnoLicenciatura.Quarto, 7, 216, 9),
            New Disciplina("Marketing Avançado", AnoLicenciatura.Quarto, 7, 216, 9),
            New Disciplina("Projeto de Curso", AnoLicenciatura.Quarto, 8, 84, 9),
            New Disciplina("Análise de dados", AnoLicenciatura.Quarto, 8, 216, 9),
            New Disciplina("Direito da Concorrência", AnoLicenciatura.Quarto, 8, 216, 9),
            New Disciplina("Ética e Responsabilidade Social", AnoLicenciatura.Quarto, 8, 216, 9),
            New Disciplina("Estágio", AnoLicenciatura.Quarto, 8, 300, 9)
        }
        Return myDiscips
    End Function

#End Region

#Region "CLASSES E ENUMS"
    ''' <summary>
    ''' Data record for one planned discipline entry. Id 0 means look up by name or create with the
    ''' next counter value; any other Id is used as it is, with no lookup. IdGrupo stays 0 unless
    ''' set and is passed on as the group value.
    ''' </summary>
    Private Class Disciplina
        Public Property Id As Integer = 0
        Public Property IdGrupo As Integer = 0
        Public Property Nome As String
        Public Property Horas As Double
        Public Property Ano As AnoLicenciatura
        Public Property Semestre As Integer
        Public Property ECTS As Double
        ''' <summary>
        ''' Parameters come in the order name, year, semester, hours, ECTS, which differs from the
        ''' property order, and every list entry above relies on this order.
        ''' </summary>
        Public Sub New(nome As String, ano As AnoLicenciatura, semestre As Integer, horas As Double, ects As Double)
            Me.Nome = nome
            Me.Horas = horas
            Me.Ano = ano
            Me.Semestre = semestre
            Me.ECTS = ects
        End Sub
    End Class

#End Region

End Class
End Namespace
