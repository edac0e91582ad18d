' Updates the course catalogue tables for one database step. The first stage raises five units
' from 45 to 50 hours in Cursos_UFCD and, when the Uc and PontosDeCredito columns exist, gives
' credit points to the 50- and 25-hour rows for those codes. Five builder methods then register
' one course each by calling the inherited CriaUFCD once per unit. Every unit of a course gets the
' same reference code, area code, area name, qualification and level. Run passes the school key to
' the inherited MotherRun, and ChildRun calls the update first and the builders after it, in a
' fixed order. Bd returns the same BDs.Bd item that the direct SQL call writes to.
Imports LorroTix.DAL_Tools
Imports LorroTix.VersionsData
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Imports InovarMais.Core.Shared
Imports InovarMais.Model.Base


Namespace LorroTix
''' <summary>
''' Implements IUpdateBD through Bd, CreatedOn and Run, and overrides Version and ChildRun from
''' MisiHelper. It declares no fields, so each member either returns a constant or reads the shared
''' BDs.Bd.
''' </summary>
Friend Class Misi_2026014
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns the shared BDs.Bd instead of keeping its own reference, so the interface reports the
    ''' same database that the hour update sends its command to.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Bd
        End Get
    End Property

    ''' <summary>
    ''' Overrides the base member with a constant string. No other member of this class reads it.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.014"
    End Function

    ''' <summary>
    ''' The value is built from fixed components on each read, so repeated calls return equal
    ''' values. The DateTime constructor used here leaves Kind as Unspecified, so no time zone is
    ''' attached.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 31, 12, 32, 0)
        End Get
    End Property

    ''' <summary>
    ''' Only forwards pkEscola to the inherited MotherRun and adds no steps of its own.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Calls the hour and credit update first and then the five builders. pkEscola is not used in
    ''' this body. Nothing here catches exceptions, so if one step throws, the steps after it do not
    ''' run. None of the five reference codes in the update list is a CodRef passed by any builder,
    ''' so the update never selects those courses' codes.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' If this call throws, no course below is created, because the builders only start after
        ' it returns.
        AtualizaCargaHorariaEUcCursosEFAporUC()
        CriaCursoEFA_TecnicoAuxiliarSaude()
        CriaCursoEFA_TecnicoComercio()
        CriaCursoEFA_GestaoAdministracao()
        CriaCursoEFA_TecnicoSistemasComputacaoRedes()
        CriaCursoEFA_TecnicoAnimacaoTuristica()
    End Sub

    Private Sub AtualizaCargaHorariaEUcCursosEFAporUC()
        ' Holds an already quoted, comma-separated SQL literal list that is placed unchanged into
        ' all three statements. Each new code needs its own quotes and a separating comma. The one
        ' list limits both the hour change and the credit marking, so a code added here gets both.
        Dim UcsString = "'344RA112', '522RA125', '341RA108', '761RA165', '811RA144'"
        ' Only rows still at 45 hours change, so a second run finds nothing to raise. A row for
        ' one of these codes at, for example, 40 hours is left as it is.
        Dim sqlCmd = $"UPDATE Cursos_UFCD SET CargaHorariaUnidade = 50 WHERE CodigoReferencia IN ({UcsString}) AND CargaHorariaUnidade = 45;"

        ' Both columns must exist before the extra statements are added, so the command text never
        ' names a column the table lacks. If either column is missing, only the hour change is
        ' sent.
        If VerificaExisteCampoTabela("Cursos_UFCD", "Uc") AndAlso VerificaExisteCampoTabela("Cursos_UFCD", "PontosDeCredito") Then
            ' This statement comes after the hour change in the same text, so it also picks up the
            ' rows just raised. For example, a '344RA112' row at 45 hours ends a single run at 50
            ' hours with Uc 1 and 4.5 points.
            sqlCmd += $" UPDATE Cursos_UFCD SET Uc = 1, PontosDeCredito = 4.5 WHERE CodigoReferencia IN ({UcsString}) AND CargaHorariaUnidade = 50;"
            ' Marks 25-hour rows for the same codes with 2.25 points, which is 0.09 per hour, the
            ' same rate as 4.5 for 50. Rows for these codes at any other hour count keep their Uc
            ' and PontosDeCredito values. A rerun writes the same values again, so repeating the
            ' step changes nothing.
            sqlCmd += $" UPDATE Cursos_UFCD SET Uc = 1, PontosDeCredito = 2.25 WHERE CodigoReferencia IN ({UcsString}) AND CargaHorariaUnidade = 25;"
        End If

        ' Sends one statement, or three, as a single command text with SQL.EmptyParam, since every
        ' value is already a literal inside the string.
        SQL.X(BDs.Bd, sqlCmd, SQL.EmptyParam)
    End Sub

    'Baseado no Catálogo Nacional de Qualificações (Apr2025)
    Private Sub CriaCursoEFA_TecnicoAuxiliarSaude()
        ' Reference code shared by every unit of this course. Its first three characters repeat
        ' cod.
        Dim CodRef = "729RA250"
        ' Area code, equal to the first three characters of CodRef. The two are passed as separate
        ' arguments, and nothing here checks that they agree.
        Dim cod = "729"
        ' Area name, passed unchanged with every unit, so all rows of this course get the same
        ' text.
        Dim grupo = "Saúde - Programas não Classificados Noutra Área de Formação"
        Dim Qualificacao = "Técnico/a Auxiliar de Saúde"

        ' Every builder in this class uses level 4. Every call in all five builders passes either
        ' 25 or 50 hours, the two hour counts the credit marking in the update handles.
        Dim nivel = 4

        ' Arguments are, in order: unit code, name, hours, course reference code, area code, area
        ' name, qualification name, nivel, True, credit points. Points keep the same rate
        ' as the update above, 50 hours with 4.5 and 25 hours with 2.25, so change both together
        ' when editing a row. Calls are listed in ascending unit code in every method.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' UC00379 is also registered, with the same name and 50 hours, by
        ' CriaCursoEFA_TecnicoAnimacaoTuristica, each time under that method's own CodRef.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' UC00705 is also registered, with the same name and 25 hours, by
        ' CriaCursoEFA_GestaoAdministracao.
        CriaUFCD("UC00705", "Desenvolver competências pessoais para a empregabilidade e empreendedorismo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC03503", "Gerir reclamações e conflitos no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC03505", "Adotar práticas de gestão da qualidade no setor da saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC03506", "Implementar as normas de segurança e saúde no trabalho no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC03507", "Agir com ética profissional no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC03509", "Adotar práticas de sustentabilidade no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC03516", "Atuar em situações de emergência no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' Names are passed exactly as written, however long, so a wording change must be made in
        ' each builder that repeats the same unit.
        CriaUFCD("UC05468", "Implementar os princípios e requisitos do Serviço Nacional de Saúde no desempenho profissional de Técnico/a Auxiliar de Saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05469", "Comunicar e interagir na prestação de cuidados de saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05470", "Aplicar técnicas de prevenção e controlo da infeção na prestação de cuidados de saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05471", "Implementar estratégias de prevenção e controlo de infeção - circuitos de roupas, higienização das superfícies, materiais, dispositivos médicos e equipamentos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05472", "Identificar e sinalizar manifestações e sintomas de patologias agudas ou crónicas de origem sistémica nos tecidos e órgãos e nos sistemas osteoarticular e muscular", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05473", "Identificar e sinalizar manifestações e sintomas de patologias agudas ou crónicas relacionadas com os sistemas circulatório e respiratório", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05474", "Identificar e sinalizar manifestações e sintomas de patologias agudas ou crónicas relacionadas com os sistemas gastrointestinal, urinário e reprodutor", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05475", "Identificar e sinalizar manifestações e sintomas de patologias agudas ou crónicas relacionadas com o sistema neurológico, endócrino e órgãos dos sentidos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05476", "Identificar e sinalizar manifestações e sintomas de patologias agudas ou crónicas relacionadas com o sistema tegumentar (pele)", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05477", "Comunicar com o utente e a família durante a prestação de cuidados de saúde em contextos assistenciais diversificados", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05478", "Aplicar técnicas de posicionamento, mobilização, transferência e transporte", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05479", "Aplicar técnicas de apoio nas necessidades humanas básicas de higiene, conforto e eliminação", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05480", "Aplicar técnicas de apoio nas necessidades humanas de alimentação e hidratação", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05481", "Apoiar na prestação cuidados de saúde em geriatria", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05482", "Apoiar na prestação de cuidados de saúde na infância", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05483", "Apoiar na prestação de cuidados de saúde materna", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05484", "Apoiar na prestação de cuidados à pessoa em fim de vida e nos cuidados post-mortem", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05485", "Organizar e higienizar espaços, superfícies, materiais, dispositivos médicos e equipamentos específicos de saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05486", "Executar operações de reprocessamento de dispositivos médicos de uso múltiplo (esterilização)", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05487", "Aplicar as normas e protocolos no transporte de amostras biológicas e distribuição da informação clínica", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05488", "Efetuar a manutenção preventiva de equipamento e a reposição de stocks de consumíveis em cuidados de saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05489", "Implementar o regime de proteção de dados pessoais (RGPD) no setor da saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05490", "Apoiar na prestação de cuidados à pessoa com vulnerabilidade e/ou com adições", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC05491", "Apoiar na prestação de cuidados à pessoa com alterações de comportamento e/ou perturbação mental", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05492", "Aplicar técnicas de gestão do stress profissional na prestação de cuidados de saúde", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC05493", "Interagir em inglês na prestação de cuidados de saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' Last of 36 calls for this course: 21 units of 50 hours and 15 of 25. The arguments add
        ' up to 1425 hours and 128.25 credit points.
        CriaUFCD("UC05494", "Interagir em língua estrangeira na prestação de cuidados de saúde", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)

    End Sub

    'Baseado no Catálogo Nacional de Qualificações (Apr2025)
    Private Sub CriaCursoEFA_TecnicoComercio()
        ' This code is not in the hour update list, whose only 341-prefixed entry is '341RA108',
        ' so the update above never selects it.
        Dim CodRef = "341RA107"
        ' Matches the first three characters of CodRef, as in the other builders.
        Dim cod = "341"
        Dim grupo = "Comércio"
        Dim Qualificacao = "Técnico/a de Comércio"

        Dim nivel = 4

        ' UC00031 and UC00032 are also registered by the tourism builder, and UC00032 by the
        ' management builder, with identical names and hours.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' UC00034 appears in all five builders, each time with the same name, 50 hours and 4.5
        ' points.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' UC00077 is also registered, with the same name and 25 hours, by the tourism builder.
        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00279", "Gerir os canais de comunicação digital", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00290", "Implementar processos de CRM analytics", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00791", "Adotar práticas de sustentabilidade no setor do comércio e serviços", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00793", "Aplicar técnicas do neuromarketing", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00795", "Implementar as normas de segurança e saúde no trabalho no setor do comércio e serviços", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' The English unit has its own code in each sector, for example UC00295 in management and
        ' UC00092 in tourism, so this one is not shared with the other builders.
        CriaUFCD("UC01154", "Interagir em inglês no setor do comércio e serviços", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC01155", "Prestar informação sobre o setor do comércio e serviços", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01168", "Adotar práticas de gestão da qualidade no setor do comércio e serviços", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02622", "Efetuar o atendimento ao cliente", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02681", "Processar a venda através de meios interativos e/ou digitais", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02682", "Efetuar o serviço pós-venda e tratar as reclamações", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02683", "Implementar estratégias de fidelização de clientes", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02684", "Monitorizar a satisfação dos clientes", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02685", "Gerir informação sobre os clientes e fornecedores", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02686", "Implementar estratégias de marketing", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02687", "Efetuar a exposição e reposição de produtos no ponto de venda", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02688", "Organizar e dinamizar o espaço de venda", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02689", "Implementar estratégias de publicidade e promoção", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02690", "Argumentar na compra a fornecedores", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02691", "Gerir a cadeia de abastecimento", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02692", "Controlar os stocks em loja e armazém", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02693", "Preparar e organizar a documentação comercial", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02694", "Realizar mapas previsionais de vendas e de custos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02695", "Analisar os principais mapas financeiros da empresa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02696", "Interagir em língua estrangeira no setor do comércio e serviços", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02697", "Organizar e participar em feiras e eventos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02698", "Gerir a loja e-commerce", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02699", "Conceber e elaborar montras no espaço comercial físico", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' Last of 35 calls: 19 units of 50 hours and 16 of 25. The arguments add up to 1350 hours
        ' and 121.5 credit points.
        CriaUFCD("UC02700", "Aplicar as normas de higiene e segurança alimentar", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)

    End Sub

    'Baseado no Catálogo Nacional de Qualificações (Apr2025)
    Private Sub CriaCursoEFA_GestaoAdministracao()
        ' Not in the hour update list, so the update above does not select this course's code.
        Dim CodRef = "345RA113"
        Dim cod = "345"
        ' Area name passed with every unit. It is a separate argument from Qualificacao, even
        ' though the wording overlaps.
        Dim grupo = "Gestão e Administração"
        Dim Qualificacao = "Técnico/a de Gestão e Administração"

        Dim nivel = 4

        ' UC00032, UC00033 and UC00034 below are repeated from other builders with identical names
        ' and hours, so wording changes must stay consistent across them.
        CriaUFCD("UC00030", "Participar em auditorias a sistemas de gestão", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' The English unit and the foreign-language unit (UC00322) carry sector-specific codes
        ' that no other builder passes.
        CriaUFCD("UC00295", "Interagir em inglês no setor dos serviços às empresas", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00297", "Implementar a política de comunicação institucional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00298", "Executar operações financeiras", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00301", "Executar lançamentos contabilísticos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00311", "Adotar práticas de gestão da qualidade no setor dos serviços às empresas", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00313", "Implementar as normas de segurança e saúde no trabalho no setor dos serviços às empresas", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00317", "Aplicar metodologias de avaliação e controlo de riscos associados ao teletrabalho", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00320", "Gerir reclamações e conflitos com clientes e fornecedores", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00322", "Interagir em língua estrangeira no setor dos serviços às empresas", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' This general data protection unit differs from the health sector one, UC05489, in both
        ' code and name.
        CriaUFCD("UC00647", "Implementar o regime de proteção de dados pessoais (RGPD)", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00705", "Desenvolver competências pessoais para a empregabilidade e empreendedorismo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01171", "Implementar a legislação laboral", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01731", "Implementar os procedimentos da cadeia de abastecimento", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC01998", "Gerir o atendimento ao público nos serviços de gestão e administração", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02400", "Adotar práticas de gestão de igualdade salarial entre homens e mulheres", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02404", "Gerir os processos administrativos da função pessoal", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02415", "Executar atividades de governança corporativa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02416", "Aplicar sistemas de gestão da sustentabilidade organizacional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02766", "Aplicar os princípios dos impostos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02771", "Executar operações comerciais", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02775", "Produzir documentos em folha de cálculo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02778", "Preparar a execução de serviços e operações bancárias", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02780", "Gerir a aquisição de equipamentos e serviços", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02781", "Efetuar o controlo de gestão", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02782", "Gerir o arquivo organizacional", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02783", "Planear e gerir projetos no contexto da gestão e administração", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02784", "Apoiar a implementação de práticas de gestão técnica de pessoal", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' Last of 32 calls: 18 units of 50 hours and 14 of 25. The arguments add up to 1250 hours
        ' and 112.5 credit points.
        CriaUFCD("UC02785", "Executar atividades de marketing", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)

    End Sub

    'Baseado no Catálogo Nacional de Qualificações (Set2024)
    Private Sub CriaCursoEFA_TecnicoSistemasComputacaoRedes()
        ' Not in the hour update list either. Its first three characters match cod, like the other
        ' builders.
        Dim CodRef = "481RA118"
        Dim cod = "481"
        Dim grupo = "Ciências Informáticas"
        Dim Qualificacao = "Técnico/a de Sistemas de Computação e Redes"

        Dim nivel = 4

        ' UC00033 is registered by four builders, all except the health one, always with 50 hours
        ' and 4.5 points.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00241", "Configurar protocolos e serviços de rede", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00244", "Desenvolver projeto de sistemas computacionais e redes", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00294", "Utilizar aplicações digitais de produtividade, colaboração e comunicação", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' This builder registers an English unit but no separate foreign-language unit, unlike the
        ' other four builders.
        CriaUFCD("UC00599", "Interagir em inglês nas atividades do setor da informática", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00616", "Implementar as normas de segurança e saúde no trabalho no setor de Informática", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' Units of 25 hours get 2.25 points and units of 50 get 4.5. The hours and points
        ' arguments must change together to keep the 0.09-per-hour rate that the update applies.
        CriaUFCD("UC00626", "Instalar e configurar Sistema Operativo Open Source", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00627", "Instalar e configurar servidores Web", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00629", "Instalar e parametrizar sistemas operativos plataforma proprietária", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00630", "Executar a manutenção preventiva e corretiva do equipamento informático", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00633", "Instalar e parametrizar sistemas operativos de servidor (plataforma proprietária)", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00634", "Instalar, configurar e manter sistema operativo de cliente", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00639", "Orçamentar intervenções técnicas", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00643", "Programar com sistemas baseados na Internet das Coisas (IoT)", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00651", "Criar e simular circuitos lógicos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00653", "Desenhar e produzir placas de circuitos impressos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00664", "Criar bases de dados NoSQL", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00670", "Efetuar a programação de microcontroladores", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC01988", "Analisar o funcionamento de circuitos elétricos e eletrónicos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01989", "Montar, instalar e manter equipamentos informáticos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC01990", "Instalar, configurar e atualizar software complementar aos sistemas operativos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01992", "Implementar circuitos com componentes eletrónicos passivos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01993", "Executar análise de circuitos RLC", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC01995", "Implementar circuitos com semicondutores", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC01996", "Implementar circuitos com amplificadores operacionais", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02646", "Desenvolver aplicações móveis (no-code)", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02816", "Simular a instalação e configuração de redes", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02817", "Instalar e interligar redes", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02823", "Produzir relatórios e documentos técnicos", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02832", "Planear, instalar e configurar um sistema de gestão de conteúdos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC02842", "Programar artefactos tangíveis", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02843", "Configurar topologia de fibra ótica e rede sem fios", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC02844", "Gerir e manter as redes", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' Last of 35 calls: 15 units of 50 hours and 20 of 25. The arguments add up to 1250 hours
        ' and 112.5 credit points.
        CriaUFCD("UC02845", "Implementar circuitos amplificadores com transístores", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)

    End Sub

    'Baseado no Catálogo Nacional de Qualificações (Apr2025)
    Private Sub CriaCursoEFA_TecnicoAnimacaoTuristica()
        ' Not in the hour update list, whose only 81-prefixed entry is '811RA144', so the update
        ' does not select this code.
        Dim CodRef = "812RA177"
        Dim cod = "812"
        ' Area name passed unchanged with every unit of this course.
        Dim grupo = "Turismo e Lazer"
        Dim Qualificacao = "Técnico/a de Animação Turística"

        Dim nivel = 4

        ' UC00031 to UC00035 below repeat units from the commerce builder, all except UC00033,
        ' which comes from the management and computing builders. Each keeps the same name and
        ' hours as in the other builders.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' UC00035 is also registered by the commerce builder with 25 hours and 2.25 points.
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00038", "Prestar informação sobre o setor do turismo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00056", "Implementar os requisitos do turismo acessível e inclusivo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00066", "Aplicar a expressividade corporal em contexto profissional", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00067", "Aplicar a escrita criativa em contexto profissional", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00068", "Aplicar a expressão dramática em contexto profissional", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00083", "Avaliar informação climatológica, meteorológica e atmosférica em programas de turismo de natureza e aventura", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' The English and foreign-language units here use tourism-specific codes, so they do not
        ' collide with the pairs in the other builders.
        CriaUFCD("UC00092", "Interagir em inglês em programas de animação turística", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00093", "Interagir em língua estrangeira em programas de animação turística", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00375", "Implementar as regras de cortesia, etiqueta e protocolo no atendimento ao cliente no turismo", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00378", "Criar atividades e programas de animação turística", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        ' Shared with the health builder, with the same name and 50 hours.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00774", "Organizar e gerir a informação sobre o turismo como atividade económica", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC00898", "Prestar informação e divulgar o património cultural", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC00901", "Adotar práticas de gestão da qualidade nos serviços turísticos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC03615", "Aplicar as tecnologias digitais na promoção, comercialização e criação de experiências turísticas diferenciadas", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC03628", "Negociar e vender produtos e serviços turísticos", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04467", "Adotar as normas reguladoras das atividades e dos programas de animação turística", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04468", "Implementar os requisitos de atuação profissional no contexto de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04469", "Prestar informação sobre Portugal e as suas regiões como destino turístico", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04470", "Planear e organizar programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04471", "Organizar e dinamizar grupos em programas de animação turística", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04472", "Prestar informação e divulgar a paisagem e os valores naturais", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04473", "Utilizar as técnicas de orientação e navegação no terreno em programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04474", "Organizar, acompanhar e avaliar atividades de animação turística cultural", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04475", "Organizar, acompanhar e avaliar atividades de animação turística de descoberta do património etnográfico", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04476", "Organizar, acompanhar e avaliar caminhadas turísticas e outras atividades pedestres", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04477", "Organizar, acompanhar e avaliar passeios turísticos e outras atividades em bicicleta", 50, CodRef, cod, grupo, Qualificacao, nivel, True, 4.5)
        CriaUFCD("UC04478", "Promover e divulgar programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04479", "Realizar as reservas de programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04480", "Atender o cliente e prestar informação sobre programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        CriaUFCD("UC04481", "Prestar o serviço de acompanhamento e de assistência ao cliente", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)
        ' Last of 38 calls, the most of any builder in this class: 20 units of 50 hours and 18 of
        ' 25. The arguments add up to 1450 hours and 130.5 credit points.
        CriaUFCD("UC04482", "Atuar em situações de emergência em programas de animação turística", 25, CodRef, cod, grupo, Qualificacao, nivel, True, 2.25)

    End Sub

End Class
End Namespace
