Imports LorroTix.DALENSINOBASICO
Imports InovarMais.Core

Namespace LorroTix.DALENSINOBASICO

    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Program version as a seven-digit integer: the first part followed by the second part
        ''' padded to three digits, e.g. 2012110.
        ''' </summary>
        Dim _versaoInteiro As Integer

        ''' <summary>
        ''' Key of the school whose database version is read; set once in the constructor.
        ''' </summary>
        Dim fkEscola As Integer

        Dim ListaErrosActualizacaoWeb As List(Of String)

        Dim historico As String

        ReadOnly Property _Historico As String
            Get
                Return Me.historico
            End Get
        End Property

        ''' <summary>
        ''' Update dates are appended in chronological order and never sorted afterwards, so the
        ''' order of the Add calls is the order callers see. New steps must be added at the end with
        ''' a later date and time. Several steps share a day and are kept apart only by their time,
        ''' so two entries must never use the same date and time.
        ''' </summary>
        Dim _Datas As New List(Of Date)

        ''' <summary>
        ''' All the work happens in the constructor: the version table check, the stored-version
        ''' read and the date list. Building an instance therefore touches the database, and the
        ''' Datas property reflects the state at construction time.
        ''' </summary>
        Sub New(ByVal pkEscola As Integer)
            ' This must be set before DaVersaoBD runs further down, because the stored version is
            ' looked up by this school key.
            fkEscola = pkEscola

            ' The version table is prepared before the stored version is read. The read at
            ' DaVersaoBD then goes against a table that CriaTabela has just been asked to create.
            CriaTabelaVersao()
            ' First part of the program version. It becomes the leading digits of _versaoInteiro,
            ' so raising it makes every database with an older stored value receive the date list.
            Dim d As Integer = 2012
            ' Second part of the program version, padded to three digits when the string is built.
            ' It must stay below 1000 to keep the seven-digit layout.
            Dim c As Integer = 110
            ' This check receives d, the first part of the program version. It runs after the
            ' version table is prepared and before the version string is built.
            VerificaExisteCampoVersaoTabelaLicencWeb(d)


            ' The second part is left-padded to three digits so that every version has the same
            ' width. For example, c = 5 gives "2012.005" (2012005), not "2012.5" (20125), which
            ' would compare as smaller than 2012110. PadLeft never truncates, so c must stay
            ' between 0 and 999. A four-digit c would produce an eight-digit number larger than
            ' any seven-digit one.
            Dim versao As String = d & "." & c.ToString.PadLeft(3, "0"c)
            ' Removing the dot gives the integer compared with the database. For d = 2012 and c =
            ' 110 the string "2012.110" becomes 2012110. The comparison at the next check is a
            ' plain integer comparison, so the value stored for the school must use the same digit
            ' layout, or older and newer versions will not order correctly.
            _versaoInteiro = CInt(versao.Replace(".", ""))

            ' If the stored version comes back as 0, then 2012110 is greater, so the full date
            ' list is built.
            Dim versaoBD As Integer = DaVersaoBD()

            ' When the program version is equal to or lower than the stored version, the
            ' constructor returns before adding any dates. Datas is then an empty list, not
            ' Nothing, because _Datas is created where it is declared. An empty list therefore
            ' means there is nothing to apply.
            If _versaoInteiro <= versaoBD Then
                ' _Datas stays empty on this path.
                Exit Sub
            End If

            ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '
            ' As alterações a serem implementadas  de 2010
            '
            ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            _Datas.Add(New Date(2010, 1, 1))

            'Inclui alteração de dia 10.05.2010 que altera a NIP para unique.
            _Datas.Add(New Date(2010, 5, 10))

            'Inclui alteração de dia 11.05.2010 que altera a tabela de dispensas
            _Datas.Add(New Date(2010, 5, 11))

            'Inclui alteração de dia 12.05.2010 que altera as tabelas de documentação
            _Datas.Add(New Date(2010, 5, 12))

            'Inclui alteração de tabelas para suportar a pesquisa de exames
            _Datas.Add(New Date(2010, 5, 20))

            'Inclui alteração que insere tabela campo paraa regitar o id da licença de software gerada por quem faz a instalação
            _Datas.Add(New Date(2010, 5, 25, 12, 0, 0))

            'Inclui alteração que insere tabela campo para regitar o tipo da licença de software instalado
            _Datas.Add(New Date(2010, 5, 26, 13, 0, 0))


            'Inclui alteração de dia 1.06.2010
            _Datas.Add(New Date(2010, 6, 1, 17, 45, 0))

            'Inclui alteração de dia 16.06.2010
            _Datas.Add(New Date(2010, 6, 16, 10, 8, 0))

            'Inclui alteração de dia 18.06.2010
            _Datas.Add(New Date(2010, 6, 18, 15, 35, 0))

            'Inclui alteração de dia 23.06.2010 criação de tabelas alertas
            _Datas.Add(New Date(2010, 6, 23, 17, 36, 0))

            'Inclui alteração de dia 25.06.2010 licenciamento virtualização de escola
            _Datas.Add(New Date(2010, 6, 25, 11, 29, 0))

            'Inclui alteração de dia 29.06.2010 licenciamento pais e alunos
            _Datas.Add(New Date(2010, 6, 29, 10, 53, 0))

            'Inclui alteração de dia 29.06.2010 bypass de contas
            _Datas.Add(New Date(2010, 6, 29, 14, 57, 0))

            'Inclui alteração de dia 08.07.2010 Licenciamento protecção de dados
            _Datas.Add(New Date(2010, 7, 8, 15, 24, 0))

            'Inclui alteração de dia 21.07.2010 Alterando a tabela de alertas
            _Datas.Add(New Date(2010, 7, 21, 16, 40, 0))

            'Inclui alteração de dia 26.07.2010 Adicionando tabela da notas
            _Datas.Add(New Date(2010, 7, 26, 18, 0, 0))

            'Inclui alteração de dia 05.08.2010 Alterando o tipo de dados da semana dos menus
            _Datas.Add(New Date(2010, 8, 5, 18, 28, 0))

            'Inclui alteração de dia 24.08.2010 Adiciona o activity log
            _Datas.Add(New Date(2010, 8, 24, 10, 30, 0))

            'Inclui alteração de dia 25.08.2010 tabela de amigos
            _Datas.Add(New Date(2010, 8, 25, 15, 18, 0))

            'Inclui alteração de dia 31.08.2010 tabela de amigos
            _Datas.Add(New Date(2010, 8, 31, 11, 34, 0))

            'Inclui alteração de dia 01.09.2010 limpeza da tabela de amigos
            _Datas.Add(New Date(2010, 9, 1, 17, 16, 0))

            'Inclui alteração de dia 03.09.2010 task manager tabela
            _Datas.Add(New Date(2010, 9, 3, 11, 0, 0))

            'Inclui alteração de dia 08.09.2010 erros ao criar tabela de noticias acumulada
            _Datas.Add(New Date(2010, 9, 8, 12, 15, 0))

            'Inclui alteração de dia 13.09.2010 tabela de noticias generico
            _Datas.Add(New Date(2010, 9, 13, 17, 40, 0))

            'Inclui alteração de dia 14.09.2010 actualização da tabela do activity log
            _Datas.Add(New Date(2010, 9, 14, 14, 50, 0))

            'Inclui alteração de dia 14.09.2010 tabela e campos de detalhe
            _Datas.Add(New Date(2010, 9, 14, 18, 20, 0))

            'Inclui alteração de dia 20.09.2010 Adiciona tabela módulo
            _Datas.Add(New Date(2010, 9, 20, 12, 0, 0))

            'Inclui alteração de dia 21.09.2010 Criar campo de email nos parametros
            _Datas.Add(New Date(2010, 9, 21, 17, 10, 0))

            'Inclui alteração de dia 23.09.2010 Adiciona validação de codigos de nip
            _Datas.Add(New Date(2010, 9, 23, 18, 25, 0))

            'Inclui alteração de dia 27.09.2010 Adicionar tabela de CIE's e especialidades
            _Datas.Add(New Date(2010, 9, 27, 19, 5, 0))

            'Inclui alteração de dia 01.10.2010 marcação de falta dos professores
            _Datas.Add(New Date(2010, 10, 1, 9, 35, 0))

            'Inclui alteração de dia 11.10.2010 tabela de acessos aos interfaces
            _Datas.Add(New Date(2010, 10, 11, 11, 50, 0))

            'Inclui alteração de dia 14.10.2010 campo skype para alunos e encarreagdos
            _Datas.Add(New Date(2010, 10, 14, 16, 20, 0))

            'Inclui alteração de dia 21.10.2010 Tabela de turmas temporarias
            _Datas.Add(New Date(2010, 10, 21, 15, 15, 0))

            'Inclui alteração de dia 26.10.2010 Tabela de agrupamentos de escolas
            _Datas.Add(New Date(2010, 10, 26, 11, 8, 0))

            'Inclui alteração de dia 05.11.2010 Tabela de sumários
            _Datas.Add(New Date(2010, 11, 5, 19, 5, 0))

            'Inclui alteração de dia 12.11.2010 campo tipo de acção
            _Datas.Add(New Date(2010, 11, 12, 11, 56, 0))

            'Inclui alteração de dia 24.11.2010 tabela de email de envio de sms
            _Datas.Add(New Date(2010, 11, 24, 10, 45, 0))

            'Inclui alteração de dia 24.11.2010 tabela categorias de perindicadores científicos
            _Datas.Add(New Date(2010, 11, 24, 15, 2, 0))

            'Inclui alteração de dia 02.12.2010 Tabelas de serviço e tipo de turno
            _Datas.Add(New Date(2010, 12, 2, 19, 0, 0))

            'Inclui alteração de dia 06.12.2010 Tabela de Ocorrencias
            _Datas.Add(New Date(2010, 12, 6, 11, 15, 0))

            'Inclui alteração de dia 14.12.2010 tabela dos apoios dos alunos
            _Datas.Add(New Date(2010, 12, 14, 16, 10, 0))

            'Inclui alteração de dia 15.12.2010 tabela de avaliação dos professores
            _Datas.Add(New Date(2010, 12, 15, 15, 10, 0))

            'Inclui alteração de dia 16.12.2010 campos que registam o numero do ip de supervisor e monitor durante a marcação
            _Datas.Add(New Date(2010, 12, 16, 12, 50, 0))

            'Inclui alteração de dia 17.12.2010 campo observacao para debitos livres
            _Datas.Add(New Date(2010, 12, 17, 18, 37, 0))

            'Inclui alteração de dia 20.12.2010 campo observacao para debitos livres
            _Datas.Add(New Date(2010, 12, 20, 10, 35, 0))

            'Inclui alteração de dia 20.12.2010 Tabela para estruturar alertas por módulo
            _Datas.Add(New Date(2010, 12, 20, 15, 10, 0))

            'Inclui alteração de dia 21.12.2010 Campos de Avaliação para os parametros
            _Datas.Add(New Date(2010, 12, 21, 15, 45, 0))

            'Inclui alteração de dia 21.12.2010 criação da tabela para afectação dos gabinetes as disciplinas
            _Datas.Add(New Date(2010, 12, 21, 18, 5, 0))

            'Inclui alteração de dia 28.12.2010 criação dos campos para registo da atribuição de notas as disciplinas
            _Datas.Add(New Date(2010, 12, 28, 19, 35, 0))

            'Inclui alteração de dia 11.01.2011 Criação da tabela de relação entre itens da tabela de alertas e as regras que os originam
            _Datas.Add(New Date(2011, 1, 11, 10, 0, 0))


            'Inclui alteração de dia 13.01.2011 Criação das tabelas aulas previstas e formadores espaço
            _Datas.Add(New Date(2011, 1, 13, 15, 0, 0))

            'Inclui alteração de dia 01.02.2011 Criação das tabelas tarefa para registar faltas de tarefas e nivel de escola outro para conteudos em falta de servidor
            _Datas.Add(New Date(2011, 2, 1, 19, 40, 0))

            'Inclui alteração de dia 02.02.2011 Criação da tabela para associar identidade aos parametros
            _Datas.Add(New Date(2011, 2, 2, 9, 0, 0))

            'Inclui alteração de dia 28.02.2011 Campo facturação referência em paramtros
            _Datas.Add(New Date(2011, 2, 28, 9, 30, 0))

            'Inclui alteração de dia 07.03.2011 Campos para registo do horário das refeições
            _Datas.Add(New Date(2011, 3, 7, 12, 20, 0))

            'Inclui alteração de dia 16.03.2011 Campos para registo da fase do ano
            _Datas.Add(New Date(2011, 3, 16, 15, 10, 0))

            'Inclui alteração de dia 22.03.2011 Campos na tabela publicacao do tipo destinario (docentes ou funcionarios)
            _Datas.Add(New Date(2011, 3, 22, 16, 30, 0))

            'Inclui alteração de dia 28.03.2011 Criação de tabela de faltas justificadas
            _Datas.Add(New Date(2011, 3, 28, 11, 50, 0))

            'Inclui alteração de dia 30.03.2011 Criação de tabela de RSS de cada esccola
            _Datas.Add(New Date(2011, 3, 30, 18, 50, 0))

            'Inclui alteração de dia 04.04.2011 Criação de tabela de libertar espaço
            _Datas.Add(New Date(2011, 4, 4, 17, 0, 0))

            'Inclui alteração de dia 11.04.2011 Criação de tabela para registar aula prevista e previsao
            _Datas.Add(New Date(2011, 4, 11, 15, 10, 0))

            'Inclui alteração de dia 18.04.2011 Criação de campo de associação a avaliação global da tabela se relação à Grelha entre as grelhas e o resumo da grelha
            _Datas.Add(New Date(2011, 4, 18, 11, 22, 0))

            'Inclui alteração de dia 21.04.2011 Criação da tabela que relaciona "curso formacao" com o total de "cursos exame" e os cursos existentes para o tipo adulto.
            _Datas.Add(New Date(2011, 4, 21, 18, 0, 0))

            'Inclui alteração de dia 03.05.2011 Criação de tabela de senhas
            _Datas.Add(New Date(2011, 5, 3, 11, 40, 0))

            'Inclui alteração de dia 05.05.2011 Criação de tabela de configuração de senhas
            _Datas.Add(New Date(2011, 5, 5, 14, 30, 0))

            'Inclui alteração de dia 09.05.2011 Criação de tabela de subgabinetes
            _Datas.Add(New Date(2011, 5, 9, 16, 30, 0))

            'Inclui alteração de dia 24.05.2011 Criação da tabela da curricula
            _Datas.Add(New Date(2011, 5, 24, 18, 50, 0))

            'Inclui alteração de dia 27.05.2011 Criação da tabela aulas adiautadas
            _Datas.Add(New Date(2011, 5, 27, 19, 0, 0))

            'Inclui alteração de dia 31.05.2011 Criação da tabela aulas adiautadas
            _Datas.Add(New Date(2011, 5, 31, 12, 20, 0))

            'Inclui alteração de dia 01.06.2011 Criação do código referência
            _Datas.Add(New Date(2011, 6, 1, 15, 40, 0))

            'Inclui alteração de dia 03.06.2011 Criação das tabelas de alertas de debito e uma tabela do plano de pagamentos
            _Datas.Add(New Date(2011, 6, 3, 15, 10, 0))


            'Inclui alteração de dia 03.06.2011 Criação do contador de sumarios
            _Datas.Add(New Date(2011, 6, 3, 19, 30, 0))

            'Inclui alteração de dia 15.06.2011 Criação das tabelas que relacionam a justificação de faltas de alunos e funcionários com o tipo de processo.
            _Datas.Add(New Date(2011, 6, 15, 15, 0, 0))

            'Inclui alteração de dia 29.06.2011 Colocar a tabela D_Funcionalidade_Racio como tabela que é alterada externamente.
            _Datas.Add(New Date(2011, 6, 29, 14, 40, 0))

            'Inclui alteração de dia 29.06.2011 Criação do campo Gabinetes na tabela D_Utilizador e adição de.
            _Datas.Add(New Date(2011, 6, 29, 20, 20, 0))

            'Inclui alteração de dia 04.07.2011 Alteração da tabela Disciplina para aceitas extensões a 7 caracters.
            _Datas.Add(New Date(2011, 7, 4, 10, 30, 0))

            'Inclui alteração de dia 07.07.2011 Criação de tabela de registo de ocorrencias de pais
            _Datas.Add(New Date(2011, 7, 7, 11, 30, 0))

            'Inclui alteração de dia 08.07.2011 Alteração da tabela Aula Adiada para aceitas extensões a 7 caracters.
            _Datas.Add(New Date(2011, 7, 8, 16, 15, 0))

            'Inclui alteração de dia 13.07.2011 Objecto para guardar o utilizador que efectuou a operação
            _Datas.Add(New Date(2011, 7, 13, 10, 30, 0))

            'Inclui alteração de dia 19.07.2011 Tabela para guardar as vwibilidades que o utilizador tem por omissão
            _Datas.Add(New Date(2011, 7, 19, 10, 10, 0))

            'Inclui alteração de dia 21.07.2011 Tabela para inserir escola de origem (caso de saida), interna ou externa
            _Datas.Add(New Date(2011, 7, 21, 10, 10, 0))

            'Inclui alteração de dia 25.07.2011 Campos para registo da hora de impressão de senhas
            _Datas.Add(New Date(2011, 7, 25, 9, 50, 0))

            'Inclui alteração de dia 26.07.2011 adicionar campo para indicação do código da má criada na actualização da tabela de cidades prociedente do site oidicial da rede portuguesa
            _Datas.Add(New Date(2011, 7, 26, 15, 25, 0))


            'Inclui alteração de dia 28.07.2011 adicionar o campo que indica qual a origem de receita que originou a receita, na tabela de recibos.
            _Datas.Add(New Date(2011, 7, 28, 10, 0, 0))

            'Inclui alteração de dia 29.07.2011 Tabelas de alterações do aspecto do software
            _Datas.Add(New Date(2011, 7, 29, 11, 0, 0))

            'Inclui alteração de dia 29.07.2011 Tabela de de grupos de utilizadores
            _Datas.Add(New Date(2011, 7, 29, 17, 10, 0))

            'Inclui alteração de dia 02.08.2011 Tabela de de grupos de disciplinas
            _Datas.Add(New Date(2011, 8, 2, 15, 10, 0))

            'Inclui alteração de dia 03.08.2011 Criação de campos para saber se a vista corrida que estádocumento XML
            _Datas.Add(New Date(2011, 8, 3, 15, 15, 0))

            'Inclui alteração de dia 04.08.2011 Criação de campos de formato digital, libertação de logs do msg, versão do windows de cada máquina
            _Datas.Add(New Date(2011, 8, 4, 19, 30, 0))

            'Inclui alteração de dia 05.08.2011 Tabela que associa utilizadores a um dossier
            _Datas.Add(New Date(2011, 8, 5, 17, 20, 0))

            'Inclui alteração de dia 06.08.2011 Alteração de tabela para guardar o tempo minimo de libertação de espaço em disco 
            _Datas.Add(New Date(2011, 8, 6, 9, 0, 0))

            'Inclui alteração de dia 09.08.2011 Alteração de tabela para guardar o tempo minimo de libertação de espaço em disco 
            _Datas.Add(New Date(2011, 8, 9, 1, 0, 0))

            'Inclui alteração de dia 12.08.2011 Tabela de registo de menus nutricionais
            _Datas.Add(New Date(2011, 8, 12, 10, 10, 0))

            'Inclui alteração de dia 24.08.2011 Introdução da régua de várias escolas com descontos diferentes
            _Datas.Add(New Date(2011, 8, 24, 11, 30, 0))

            'Inclui alteração de dia 31.08.2011 Introdução do campo que indica a outra escola onde o aluno é proprietário (multi-escola)
            _Datas.Add(New Date(2011, 8, 31, 10, 30, 0))

            'Inclui alteração de dia 01.09.2011 Introdução do tempo minimo de permanencia no documento para gerar espaço
            _Datas.Add(New Date(2011, 9, 1, 17, 35, 0))

            'Inclui alteração de dia 05.09.2011 Campos para gerir os número de aulas dadas ao mês
            _Datas.Add(New Date(2011, 9, 5, 16, 32, 0))

            'Inclui alteração de dia 07.09.2011 Criação de uma tabela para registar as vistas que deviam ser importadas
            _Datas.Add(New Date(2011, 9, 7, 12, 35, 0))

            'Inclui alteração de dia 08.09.2011 Criação de tabela para registo de atrasos de marcações
            _Datas.Add(New Date(2011, 9, 8, 11, 34, 0))

            'Inclui alteração de dia 09.09.2011 Alteração de tabela de acesso
            _Datas.Add(New Date(2011, 9, 9, 11, 30, 0))


            'Inclui alteração de dia 12.09.2011 Tabela de acesso com campo de alteração
            _Datas.Add(New Date(2011, 9, 12, 10, 10, 0))

            'Inclui alteração de dia 14.09.2011 tabela de planos de pagamento adapatação ao sistema de multi escola
            _Datas.Add(New Date(2011, 9, 14, 16, 4, 0))

            'Inclui alteração de dia 16.09.2011 criação da tabela de se os alunos podem receber emails
            _Datas.Add(New Date(2011, 9, 16, 9, 42, 0))

            'Inclui alteração de dia 19.09.2011 criação da tabela de permissões centralizadas na escola
            _Datas.Add(New Date(2011, 9, 19, 12, 30, 0))

            'Inclui alteração de dia 20.09.2011 criação da tabela de noticias centralizadas na escola
            _Datas.Add(New Date(2011, 9, 20, 19, 31, 0))

            'Inclui alteração de dia 27.09.2011 criação da tabela de aulas previstas centralizadas
            _Datas.Add(New Date(2011, 9, 27, 11, 40, 0))

            'Inclui alteração de dia 30.09.2011 tabelas que associam horários a escolas
            _Datas.Add(New Date(2011, 9, 30, 9, 20, 0))

            'Inclui alteração de dia 03.10.2011 tabelas que associa aulas previstas globais com aulas previstas locais
            _Datas.Add(New Date(2011, 10, 3, 15, 50, 0))

            'Inclui alteração de dia 04.10.2011 tabelas que associa turmas multi-escola
            _Datas.Add(New Date(2011, 10, 4, 18, 50, 0))

            'Inclui alteração de dia 12.10.2011 tabela que associa debitos a uma copia para exportação para o msg
            _Datas.Add(New Date(2011, 10, 12, 12, 22, 0))

            'Inclui alteração de dia 13.10.2011 tabela que associa alterações ao modo estrutura da base de dados do msg
            _Datas.Add(New Date(2011, 10, 13, 11, 34, 0))

            'Inclui alteração de dia 18.10.2011 tabela que associa alterações ao modo estrutura da base de dados do minho doc exames
            _Datas.Add(New Date(2011, 10, 18, 11, 52, 0))


            'Inclui alteração de dia 19.10.2011 tabela que associa um modo estrutura da base de dados do doc exames a um minho mais
            _Datas.Add(New Date(2011, 10, 19, 14, 52, 0))

            'Inclui alteração de dia 20.10.2011 tabela que associa o total de alunos que a escola pode ter associada
            _Datas.Add(New Date(2011, 10, 20, 19, 0, 0))

            'Inclui alteração de dia 21.10.2011 tabela que associa os movimentos de dívida ponto com o dono do movimento
            _Datas.Add(New Date(2011, 10, 21, 10, 40, 0))

            'Inclui alteração de dia 27.10.2011 tabela que a data de actualização de cada escola na base de dados do exame
            _Datas.Add(New Date(2011, 10, 27, 18, 30, 0))

            'Inclui alteração de dia 31.10.2011 tabela que é utilizada para o desenvolvimento dos relatórios errados
            _Datas.Add(New Date(2011, 10, 31, 16, 0, 0))

            'Inclui alteração de dia 04.11.2011 tabela que é utilizada para guardar as sessões da inteligência desportivo
            _Datas.Add(New Date(2011, 11, 4, 15, 45, 0))

            'Inclui alteração de dia 08.11.2011 tabelas que associam ocupação de salas a dados de planeamento
            _Datas.Add(New Date(2011, 11, 8, 10, 10, 0))

            'Inclui alteração de dia 11.11.2011 tabela que associa salas a utilizadores e o tipo de utilizador
            _Datas.Add(New Date(2011, 11, 11, 9, 50, 0))

            'Inclui alteração de dia 14.11.2011 alteração do lay out dos configurações de grelha
            _Datas.Add(New Date(2011, 11, 14, 11, 35, 0))


            'Inclui alteração de dia 17.11.2011 campo que guarda a local onde foi registado por ultimo com sucesso
            _Datas.Add(New Date(2011, 11, 17, 9, 50, 0))

            'Inclui alteração de dia 17.11.2011 campo que guarda a ocupação das salas na tabela do planeamento
            _Datas.Add(New Date(2011, 11, 17, 14, 50, 0))

            'Inclui alteração de dia 26.11.2011 desdobrar a descrição da disciplina em Largo, Resumido, curto
            _Datas.Add(New Date(2011, 11, 26, 13, 25, 0))

            'Inclui alteração de dia 01.12.2011 relacionar um dispositivo com o horário de verão ou inverno
            _Datas.Add(New Date(2011, 12, 1, 12, 0, 0))

            'Inclui alteração de dia 02.12.2011 Flag que indica se o dia de compensação foi gozado ou não
            _Datas.Add(New Date(2011, 12, 2, 12, 30, 0))


            'Inclui alteração de dia 07.12.2011 Criação da tabela de emails de professores convidados a interagir a interagir numa aula de videoconferencia
            _Datas.Add(New Date(2011, 12, 7, 15, 30, 0))

            'Inclui alteração de dia 09.12.2011 Tabela EnvioCartasSEV para enviar cartas para o SEV
            _Datas.Add(New Date(2011, 12, 9, 15, 10, 0))

            'Inclui alteração de dia 10.12.2011 Tabela de naturalidades do ministério da educação para o SIGA
            _Datas.Add(New Date(2011, 12, 10, 9, 0, 0))

            'Inclui alteração de dia 12.12.2011 Associação dos grupos de disciplinas a pontos_sistema 
            _Datas.Add(New Date(2011, 12, 12, 9, 0, 0))

            'Inclui alteração de dia 13.12.2011 Alteração da tabela de parametros de acordo com o PTO
            _Datas.Add(New Date(2011, 12, 13, 14, 20, 0))

            'Inclui alteração de dia 17.12.2011 Alteração da tabela de parametros exportação de faltas para SEV
            _Datas.Add(New Date(2011, 12, 17, 11, 30, 0))

            'Inclui alteração de dia 19.12.2011 Criação da tabela de D_Programa_Ensino
            _Datas.Add(New Date(2011, 12, 19, 14, 35, 0))

            'Inclui alteração de dia 20.12.2011 Criação da tabela de licenciamento para hospedagem
            _Datas.Add(New Date(2011, 12, 20, 18, 0, 0))


            'Inclui alteração de dia 21.12.2011 Alteração nas tabelas dos alertas para a nova versao de alertas
            _Datas.Add(New Date(2011, 12, 21, 15, 0, 0))

            'Inclui alteração de dia 22.12.2011 Alteração na tabela de parametros para retirar as taxas da segurança social para premios salariais
            _Datas.Add(New Date(2011, 12, 22, 12, 30, 0))

            'Inclui alteração de dia 12.01.2012 Criação da tabela de configuração do premio de rendimento para funcionários
            _Datas.Add(New Date(2012, 1, 12, 21, 40, 0))

            'Inclui alteração de dia 25.01.2012 Alteração da tabela de T_Funcionario_Premio para associar os pontos de rendimento
            _Datas.Add(New Date(2012, 1, 25, 10, 0, 0))

            'Inclui alteração de dia 29.02.2012 Alteração da tabela de D_Periodo_Lectivo para associar o modelo de reporte
            _Datas.Add(New Date(2012, 2, 29, 11, 45, 0))

            'Inclui alteração de dia 05.03.2012 Alteração da tabela de D_Cordenada_Area_Estudo para associar o espaço
            _Datas.Add(New Date(2012, 3, 5, 10, 0, 0))


            'Inclui alteração de dia 09.03.2012 Criação da tabela para associar a grelha ao espaço
            _Datas.Add(New Date(2012, 3, 9, 10, 20, 0))

            'Inclui alteração de dia 15.03.2012 Criação da tabela para associar espaços ao utlizador
            _Datas.Add(New Date(2012, 3, 15, 10, 0, 0))

            'Inclui alteração de dia 23.03.2012 Criação da tabela para associar o dispositivo com o sensor de presença
            _Datas.Add(New Date(2012, 3, 23, 14, 5, 0))

            'Inclui alteração de dia 27.03.2012 Criação da tabela para associar a aula prevista a processos da escola na tabela de Sala_Formador
            _Datas.Add(New Date(2012, 3, 27, 11, 5, 0))

            'Inclui alteração de dia 05.04.2012 Travar a alteração da escola quando matriculado
            _Datas.Add(New Date(2012, 4, 5, 15, 40, 0))

            'Inclui alteração de dia 13.04.2012 Criar novos campos na tabela de real-time apenas para apresentar em AS3
            _Datas.Add(New Date(2012, 4, 13, 12, 30, 0))


            'Inclui alteração de dia 13.04.2012 Colocar travado T_Aluno_Matricula e T_Aluno para não alterar forma o sistema de exportação automática
            _Datas.Add(New Date(2012, 4, 13, 15, 30, 0))

            'Inclui alteração de dia 19.04.2012 Criar nova tabela para relacionar a disciplina de sumário com o grupo de disciplinas
            _Datas.Add(New Date(2012, 4, 19, 10, 0, 0))

            'Inclui alteração de dia 24.04.2012 Criar novos campos na tabela D_Curso para quando existe um curso novo
            _Datas.Add(New Date(2012, 4, 24, 20, 0, 0))

            'Inclui alteração de dia 27.04.2012 Criar novos campos na tabela Utlizadores devido ao fecho de avaliação
            _Datas.Add(New Date(2012, 4, 27, 21, 55, 0))

            'Inclui alteração de dia 30.04.2012 Associar a licença o id de um prestador de serviços informáticos
            _Datas.Add(New Date(2012, 4, 30, 14, 35, 0))

            'Inclui alteração de dia 04.05.2012 Criar novos campos em ALERTAS para marcar excepções e ter inclusão das datas entre inicio e fim
            _Datas.Add(New Date(2012, 5, 4, 14, 20, 0))

            'Inclui alteração de dia 10.05.2012 Criar tabelas no Sacola para o modo biblioteca
            _Datas.Add(New Date(2012, 5, 10, 10, 10, 0))

            'Inclui alteração de dia 14.05.2012 Criar tabela no Sacola para associar a preguiça global ao nível
            _Datas.Add(New Date(2012, 5, 14, 12, 20, 0))


            'Inclui alteração de dia 15.05.2012 Criar tabela no Sacola para associar mais de um titulo a mais de um documento
            _Datas.Add(New Date(2012, 5, 15, 17, 50, 0))

            'Inclui alteração de dia 16.05.2012 Permitir larguras maiores que 25 caracteres da tabela D_Disciplina
            _Datas.Add(New Date(2012, 5, 16, 9, 5, 0))

            'Inclui alteração de dia 18.05.2012 Criar mais campos para indicar a criação de um documento
            _Datas.Add(New Date(2012, 5, 18, 16, 40, 0))

            'Inclui alteração de dia 28.05.2012 Criar tabelas para indicar o budget de uma escola
            _Datas.Add(New Date(2012, 5, 28, 12, 45, 0))

            'Inclui alteração de dia 31.05.2012 Criar tabelas para indicar a transacção de alguma parcela seja por envelope ou por recibo
            _Datas.Add(New Date(2012, 5, 31, 9, 40, 0))

            'Inclui alteração de dia 01.06.2012 Criar tabela de documentos requeridos AC
            _Datas.Add(New Date(2012, 6, 1, 11, 55, 0))

            'Inclui alteração de dia 05.06.2012 Criar tabela de alertas paga gabinete
            _Datas.Add(New Date(2012, 6, 5, 11, 40, 0))

            'Inclui alteração de dia 05.06.2012 Criar tabela de media horário
            _Datas.Add(New Date(2012, 6, 5, 17, 0, 0))

            'Inclui alteração de dia 06.06.2012 Adicionar campos na tabela de utilizadores em módulos no escola admissiva
            _Datas.Add(New Date(2012, 6, 6, 15, 20, 0))

            'Inclui alteração de dia 07.06.2012 Adicionar campos de contagem de vezes que foi lançada uma parcela no envelope
            _Datas.Add(New Date(2012, 6, 7, 19, 20, 0))

            'Inclui alteração de dia 08.06.2012 Adicionar campos e mecanismos para registo de dados no mais ares
            _Datas.Add(New Date(2012, 6, 8, 16, 0, 0))

            'Inclui alteração de dia 15.06.2012 Adicionar novos tipos de alerta para a rede social publicação
            _Datas.Add(New Date(2012, 6, 15, 11, 40, 0))


            'Inclui alteração de dia 18.06.2012 Adicionar indicação de alunos requisitados para entregar
            _Datas.Add(New Date(2012, 6, 18, 11, 20, 0))

            'Inclui alteração de dia 27.06.2012 Adicionar campos para implementar a paginação no molex num só query
            _Datas.Add(New Date(2012, 6, 27, 10, 0, 0))

            'Inclui alteração de dia 27.06.2012 Adicionar campos para implementar o raid 5 espaço
            _Datas.Add(New Date(2012, 6, 27, 22, 50, 0))

            'Inclui alteração de dia 29.06.2012 Adicionar campos para indicar o acesso da escola ao serviço de documentação
            _Datas.Add(New Date(2012, 6, 29, 18, 50, 0))

            'Inclui alteração de dia 05.07.2012 Adicionar campos para indicar o acesso á licença
            _Datas.Add(New Date(2012, 7, 5, 16, 10, 0))


            'Inclui alteração de dia 06.07.2012 Adicionar campos para indicar o preço dos serviços com ou sem taxa
            _Datas.Add(New Date(2012, 7, 6, 12, 0, 0))

            'Inclui alteração de dia 10.07.2012 Adicinar tabela emprestimo documento
            _Datas.Add(New Date(2012, 7, 10, 0, 30, 0))

            'Inclui alteração de dia 10.07.2012 Adicinar tabela anulação documento
            _Datas.Add(New Date(2012, 7, 10, 10, 0, 0))

            'Inclui alteração de dia 10.07.2012 Update tabela link para verificar o login
            _Datas.Add(New Date(2012, 7, 10, 20, 40, 0))

            'Inclui alteração de dia 17.07.2012 Update tabela Biblioteca Tipo Espació
            _Datas.Add(New Date(2012, 7, 17, 9, 20, 0))

            'Inclui alteração de dia 18.07.2012 Update Tabelas de Pessoa
            _Datas.Add(New Date(2012, 7, 18, 16, 50, 0))

            'Inclui alteração de dia 26.07.2012 Adicionar campo contagem do total de pessoa estacionadas
            _Datas.Add(New Date(2012, 7, 26, 18, 30, 0))


            'Inclui alteração de dia 27.07.2012 Adicionar campo que indica se o utilizador pode ver o nome de outro utilizador
            _Datas.Add(New Date(2012, 7, 27, 16, 10, 0))

            'Inclui alteração de dia 30.07.2012 Adicionar campo para gravar o tipo de debito
            _Datas.Add(New Date(2012, 7, 30, 18, 10, 0))

            'Inclui alteração de dia 31.07.2012 Adicionar tabela de matchcod
            _Datas.Add(New Date(2012, 7, 31, 14, 30, 0))

            'Inclui alteração de dia 01.08.2012 Adicionar objecto de estatistica orientada a console
            _Datas.Add(New Date(2012, 8, 1, 18, 40, 0))

            'Inclui alteração de dia 07.08.2012 Adicionar campo de registo de sistema operativo e versão de browser
            _Datas.Add(New Date(2012, 8, 7, 11, 50, 0))

            'Inclui alteração de dia 08.08.2012 Adicionar tabela de registo de actividades
            _Datas.Add(New Date(2012, 8, 8, 13, 30, 0))

            'Inclui alteração de dia 16.08.2012 Adicionar campo na tabela de configuração de itens de quotas no sacola
            _Datas.Add(New Date(2012, 8, 16, 15, 0, 0))

            'Inclui alteração de dia 22.08.2012 Adicionar tabela para portocolar o envio de facturas por email
            _Datas.Add(New Date(2012, 8, 22, 17, 40, 0))

            'Inclui alteração de dia 28.08.2012 Adicionar tabela de log para licenciamento do encarregado de educação
            _Datas.Add(New Date(2012, 8, 28, 17, 5, 0))

            'Inclui alteração de dia 31.08.2012 Adicionar tabela de Disciplinas obrigatórias
            _Datas.Add(New Date(2012, 8, 31, 11, 40, 0))

            'Inclui alteração de dia 03.09.2012 Adicionar detalhe na utilizacao
            _Datas.Add(New Date(2012, 9, 3, 9, 52, 0))

            'Inclui alteração de dia 11.09.2012 Permitir que a grelha seja colocada por cima do intervalo de outra grelha
            _Datas.Add(New Date(2012, 9, 11, 19, 10, 0))


            'Inclui alteração de dia 12.09.2012 Criar tabelas para associar a pessoa a um estado de presença no timekeeper
            _Datas.Add(New Date(2012, 9, 12, 10, 10, 0))

            'Inclui alteração de dia 17.09.2012 Criar tabelas para associar campos a classificação especifica a tabela de notas
            _Datas.Add(New Date(2012, 9, 17, 21, 40, 0))

            'Inclui alteração de dia 18.09.2012 Criar campos para associar a pessoa a sala de aula para efeitos de timekeeper
            _Datas.Add(New Date(2012, 9, 18, 22, 0, 0))

            'Inclui alteração de dia 21.09.2012 Adicionando campos de forma a controlar o número de folha tipo por ano lectivo
            _Datas.Add(New Date(2012, 9, 21, 17, 10, 0))

            'Inclui alteração de dia 24.09.2012 Gerar tabela para documentar as contagens no globalInovarnet
            _Datas.Add(New Date(2012, 9, 24, 15, 30, 0))

            'Inclui alteração de dia 25.09.2012 Acrescentar novos campos para servir de repositor para os documentos produzidos nas aulas
            _Datas.Add(New Date(2012, 9, 25, 14, 0, 0))

            'Inclui alteração de dia 27.09.2012 Criar tabela para calcular o valor de cada parcela a pagar dentro de uma pensão
            _Datas.Add(New Date(2012, 9, 27, 22, 0, 0))

            'Inclui alteração de dia 02.10.2012 Permitir largura de campos de 50 caracteres para permitir as nacionalidades de maior extensão
            _Datas.Add(New Date(2012, 10, 2, 12, 0, 0))

            'Inclui alteração de dia 02.10.2012 Gerar tabela de cópia de aulas previstas
            _Datas.Add(New Date(2012, 10, 2, 22, 35, 0))

            'Inclui alteração de dia 10.10.2012 Requerer num intervalo se é necessário permuta
            _Datas.Add(New Date(2012, 10, 10, 9, 55, 0))

            'Inclui alteração de dia 16.10.2012 Criar tabela de supervisor aula previsão ao enviar uma turma para outra
            _Datas.Add(New Date(2012, 10, 16, 15, 10, 0))

            'Inclui alteração de dia 18.10.2012 Criar tabela e campo para associar ao alerta
            _Datas.Add(New Date(2012, 10, 18, 9, 33, 0))

            'Inclui alteração de dia 20.10.2012 Criar campo para associar ao alerta
            _Datas.Add(New Date(2012, 10, 20, 9, 33, 0))


            'Inclui alteração de dia 22.10.2012 Criar campo para associar ao aluno no ASE
            _Datas.Add(New Date(2012, 10, 22, 18, 33, 0))

            'Inclui alteração de dia 24.10.2012 Criar tabela de associação da aula com a solicitação de atendimento
            _Datas.Add(New Date(2012, 10, 24, 13, 5, 0))

            'Inclui alteração de dia 25.10.2012 Criar tabela de associação do método indireto de praticas de enfermagem
            _Datas.Add(New Date(2012, 10, 25, 15, 30, 0))

            'Inclui alteração de dia 26.10.2012 Adicionar campo nas fichas das escolas e delegações nacionais
            _Datas.Add(New Date(2012, 10, 26, 21, 20, 0))


            'Inclui alteração de dia 29.10.2012 Adicionar tabela de denuncias externas
            _Datas.Add(New Date(2012, 10, 29, 12, 20, 0))

            'Inclui alteração de dia 02.11.2012 Adicionar campo de multi criação de documentos
            _Datas.Add(New Date(2012, 11, 2, 12, 0, 0))

            'Inclui alteração de dia 08.11.2012 Adicionar tabela de incrementos previstos
            _Datas.Add(New Date(2012, 11, 8, 10, 0, 0))

            'Inclui alteração de dia 16.11.2012 Adicionar tabela de vistas fechadas global
            _Datas.Add(New Date(2012, 11, 16, 15, 35, 0))

            'Inclui alteração de dia 23.11.2012 Adicionar campo de vista de centralização
            _Datas.Add(New Date(2012, 11, 23, 9, 50, 0))

            'Inclui alteração de dia 28.11.2012 Adicionar campos e tabela para a gestão de funções activas dos funcionários
            _Datas.Add(New Date(2012, 11, 28, 10, 50, 0))

            'Inclui alteração de dia 29.11.2012 Adicionar campo de associação da aula prevista ao turno
            _Datas.Add(New Date(2012, 11, 29, 13, 10, 0))


            'Inclui alteração de dia 30.11.2012 Adicionar campos de data de registo da última contabilização na tabela de ultima contagem do globalInovarnet
            _Datas.Add(New Date(2012, 11, 30, 13, 10, 0))

            'Inclui alteração de dia 04.12.2012 Adicionar tabela de listagem global
            _Datas.Add(New Date(2012, 12, 4, 12, 10, 0))

            'Inclui alteração de dia 07.12.2012 Permitir 20 nomes do campo ENTIDADE para o dispositivo de biometria
            _Datas.Add(New Date(2012, 12, 7, 10, 40, 0))

            'Inclui alteração de dia 13.12.2012 Associar cadeira como o grupo de disciplina da tabela de parametros
            _Datas.Add(New Date(2012, 12, 13, 16, 10, 0))

            'Inclui alteração de dia 17.12.2012 Gerar uma lista global de cada objecto
            _Datas.Add(New Date(2012, 12, 17, 18, 0, 0))


            'Inclui alteração de dia 04.01.2013 Adicionar alias ao nome de dispositivo
            _Datas.Add(New Date(2013, 1, 4, 19, 15, 0))

            'Inclui alteração de dia 09.01.2013 Adicionar tabela de valores de registo desportivo
            _Datas.Add(New Date(2013, 1, 9, 19, 15, 0))

            'Inclui alteração de dia 29.01.2013 Adicionar campo de interface entre espaços multimedia
            _Datas.Add(New Date(2013, 1, 29, 11, 0, 0))

            'Inclui alteração de dia 15.02.2013 Adicionar campo de resgitar preço em cada aula adiada
            _Datas.Add(New Date(2013, 2, 15, 19, 0, 0))

            'Inclui alteração de dia 26.02.2013 Adicionar tabela de registo desportivo para clubes
            _Datas.Add(New Date(2013, 2, 26, 16, 0, 0))

            'Inclui alteração de dia 27.02.2013 Apagar aula normalizada
            _Datas.Add(New Date(2013, 2, 27, 17, 0, 0))

            'Inclui alteração de dia 28.02.2013 Apagar aula normalizada
            _Datas.Add(New Date(2013, 2, 28, 17, 40, 0))


            'Inclui alteração de dia 05.03.2013 Limitar largura de campo de turno para 50 caracteres e de transporte
            _Datas.Add(New Date(2013, 3, 5, 15, 10, 0))

            'Inclui alteração de dia 12.03.2013 Registar a tentativa de pagamento
            _Datas.Add(New Date(2013, 3, 12, 13, 0, 0))

            'Inclui alteração de dia 13.03.2013 Limitar largura de campos a 100 caracteres 5 tabelas
            _Datas.Add(New Date(2013, 3, 13, 20, 30, 0))

            'Inclui alteração de dia 15.03.2013 Adicionar tabela para listagem global de senhas
            _Datas.Add(New Date(2013, 3, 15, 12, 0, 0))


            'Inclui alteração de dia 25.03.2013 Add tabela de log para cartões de funcionário
            _Datas.Add(New Date(2013, 3, 25, 15, 40, 0))

            'Inclui alteração de dia 26.03.2013 Aumentar módulos na tabela de utilizadores
            _Datas.Add(New Date(2013, 3, 26, 20, 35, 0))

            'Inclui alteração de dia 05.04.2013 Denominação da conta
            _Datas.Add(New Date(2013, 4, 5, 17, 20, 0))

            'Inclui alteração de dia 05.04.2013 Tabelas de dinheiro utlizado
            _Datas.Add(New Date(2013, 4, 5, 20, 0, 0))

            'Inclui alteração de dia 08.04.2013 Add campos ao motor de envio de notificações externas
            _Datas.Add(New Date(2013, 4, 8, 10, 45, 0))


            'Inclui alteração de dia 09.04.2013 Compila tabela de transaçao para levar o numero de serie e dissociar do cliente
            _Datas.Add(New Date(2013, 4, 9, 10, 20, 0))

            'Inclui alteração de dia 10.04.2013 Adicionar tabela de forma a relacionar o calendário com o sumário
            _Datas.Add(New Date(2013, 4, 10, 20, 0, 0))

            'Inclui alteração de dia 12.04.2013 Adicionar u status estão import de cola de emails
            _Datas.Add(New Date(2013, 4, 12, 20, 0, 0))

            'Inclui alteração de dia 16.04.2013 Adicionar colunas para a compilação em pdf da sebenta e da análise de corcidencias
            _Datas.Add(New Date(2013, 4, 16, 20, 0, 0))

            'Inclui alteração de dia 19.04.2013 Eleger um documento como principal
            _Datas.Add(New Date(2013, 4, 19, 17, 55, 0))

            'Inclui alteração de dia 22.04.2013 Adicionar campo para enviar sms de alteração na tabela de grelha
            _Datas.Add(New Date(2013, 4, 22, 10, 55, 0))

            'Inclui alteração de dia 24.04.2013 Adicinar campo de alternador de tabelas
            _Datas.Add(New Date(2013, 4, 24, 11, 20, 0))


            'Inclui alteração de dia 26.04.2013 Criar uma compilação de grupos a cada recorrente
            _Datas.Add(New Date(2013, 4, 26, 15, 55, 0))

            'Inclui alteração de dia 06.05.2013 Adicionar mais campos ao activity log ligados ao referencia
            _Datas.Add(New Date(2013, 5, 6, 10, 45, 0))

            'Inclui alteração de dia 16.05.2013 Adicionar processo à aula prevista
            _Datas.Add(New Date(2013, 5, 16, 18, 20, 0))

            'Inclui alteração de dia 29.05.2013 Adicionar novo recorrente no utilizador
            _Datas.Add(New Date(2013, 5, 29, 19, 5, 0))

            'Inclui alteração de dia 06.06.2013 Add campo de forma a desactivar a memorização de contas.
            _Datas.Add(New Date(2013, 6, 6, 16, 35, 0))

            'Inclui alteração de dia 12.06.2013 Add tabela sala horario
            _Datas.Add(New Date(2013, 6, 12, 16, 25, 0))


            'Inclui alteração de dia 14.06.2013 Adicionar tabela para guardar a aula prevista de uma proposta
            _Datas.Add(New Date(2013, 6, 14, 20, 0, 0))

            'Inclui alteração de dia 17.06.2013 Adicionar identificação para o ficheiro sms
            _Datas.Add(New Date(2013, 6, 17, 19, 20, 0))

            'Inclui alteração de dia 20.06.2013 Adicionar forma para guardar as sessões por caderno
            _Datas.Add(New Date(2013, 6, 20, 15, 40, 0))

            'Inclui alteração de dia 21.06.2013 Adicionar forma para guardar o sms de resposta no motor que gerar as bolsas de recibos
            _Datas.Add(New Date(2013, 6, 21, 11, 30, 0))

            'Inclui alteração de dia 24.06.2013 Adicionar forma de guardar as notícias que se pretendem publicar para o repositório inovarnet2
            _Datas.Add(New Date(2013, 6, 24, 16, 0, 0))

            'Inclui alteração de dia 27.06.2013 Adiciona acumulador de ofertas que já houvemos.
            _Datas.Add(New Date(2013, 6, 27, 20, 0, 0))

            'Inclui alteração de dia 08.07.2013 Adicionar associação da pessoa á publicação do site da escola
            _Datas.Add(New Date(2013, 7, 8, 12, 40, 0))

            'Inclui alteração de dia 08.07.2013 Adicionar tabela de associação entre site e pessoa
            _Datas.Add(New Date(2013, 7, 8, 18, 0, 0))

            'Inclui alteração de dia 09.07.2013 Adicionar tabela de guardar cada reset de actividade
            _Datas.Add(New Date(2013, 7, 9, 12, 0, 0))


            'Inclui alteração de dia 15.07.2013 Adicionar registo de comunicação na tabela do aviso ao site
            _Datas.Add(New Date(2013, 7, 15, 13, 30, 0))

            'Inclui alteração de dia 15.07.2013 Adicionar campos na tabela do GlobalInovarnet para contasr o número de aluno se espados
            _Datas.Add(New Date(2013, 7, 15, 17, 20, 0))

            'Inclui alteração de dia 15.07.2013 Adicionando campos de price tarifário no globalInovarnet
            _Datas.Add(New Date(2013, 7, 15, 18, 50, 0))

            'Inclui alteração de dia 16.07.2013 Adicionando campos de recebimento de alertas por email ou sms
            _Datas.Add(New Date(2013, 7, 16, 15, 20, 0))

            'Inclui alteração de dia 17.07.2013 Adicionando campos para identificar tipo de refeição em utilização
            _Datas.Add(New Date(2013, 7, 17, 17, 30, 0))

            'Inclui alteração de dia 22.07.2013 Adicionando campos para identificar utilizador actum
            _Datas.Add(New Date(2013, 7, 22, 11, 0, 0))

            'Inclui alteração de dia 25.07.2013 Adicionando tabela actum_log
            _Datas.Add(New Date(2013, 7, 25, 15, 50, 0))

            'Inclui alteração de dia 02.08.2013 Adicionando tabela licenca_suplementar
            _Datas.Add(New Date(2013, 8, 2, 14, 50, 0))

            'Inclui alteração de dia 06.08.2013 Adicionando campos para colocar gráfico no formato estático e dinámico
            _Datas.Add(New Date(2013, 8, 6, 12, 0, 0))

            'Inclui alteração de dia 22.08.2013 Alteração de tabelas para registar pagamentos para todos os filhos de interesse de um agregado.
            _Datas.Add(New Date(2013, 8, 22, 12, 0, 0))

        End Sub

        ''' <summary>
        ''' Returns the internal list itself, not a copy, so any change a caller makes to it changes
        ''' what later callers of this property see. The list is empty when the database is already
        ''' at or above the program version.
        ''' </summary>
        ReadOnly Property Datas As List(Of Date)
            Get
                Return Me._Datas
            End Get
        End Property

        ''' <summary>
        ''' This holds per instance only. Each new ActualizacaoService starts with False and repeats
        ''' the creation request.
        ''' </summary>
        Private _existeTabelaVersao As Boolean = False

        ''' <summary>
        ''' Makes sure D_Versao exists before anything reads the stored version from it.
        ''' </summary>
        Private Sub CriaTabelaVersao()
            ' The flag starts False on each new instance, so the first call always asks for
            ' D_Versao to be created. The flag becomes True only if the existence check below
            ' confirms the table. If the check fails, a later call tries again.
            If _existeTabelaVersao = False Then
                ' D_Versao is the table that holds the stored version read by DaVersaoBD.
                Me.CriaTabela("D_Versao")
                ' The flag is taken from an actual existence check rather than set to True after
                ' CriaTabela. If creation did not produce the table, the flag stays False.
                _existeTabelaVersao = Me.VerificaExisteTabela("D_Versao", "")
            End If
        End Sub

        ''' <summary>
        ''' Cache for the stored database version; 0 serves as the "not loaded" marker.
        ''' </summary>
        Private _versaoBaseDados As Integer = 0

        ''' <summary>
        ''' Returns the version stored for this school, reading it from the database at most once
        ''' per instance unless the value is 0.
        ''' </summary>
        Private Function DaVersaoBD() As Integer
            ' 0 means the version has not been loaded yet. A school whose stored version is 0 is
            ' queried again on every call, because the cache never treats 0 as loaded.
            If _versaoBaseDados = 0 Then
                ' The lookup is keyed by fkEscola, which the constructor sets before this is first
                ' called.
                _versaoBaseDados = DaVersaoBaseDados(fkEscola)
            End If
            ' Later calls on the same instance return the cached value, so a version written to
            ' the database after the first read is not seen here.
            Return _versaoBaseDados
        End Function

    End Class
End Namespace
