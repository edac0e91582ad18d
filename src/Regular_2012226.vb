' Registers a database update step that resets and repopulates the E_FactoresNEE table of
' functioning and environment factors. Run passes the school key to the inherited MotherRun, and
' ChildRun, the override of the base class hook, does this class's own work. ChildRun calls the
' inherited CriaCampo for an Ativo bit column, marks every existing row inactive, then inserts one
' active row per entry built by DaNovaListaDeFatores. Every statement goes through SQL.X against
' the database named by Bd. The nested FatorNee class only carries the five text values written
' per row, and Version and CreatedOn label the step for the IUpdateBD contract.
Option Strict On
Imports System.Collections.Generic
Imports System.Web
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.DTO.CodigosNEE
Imports ServiceStack.Text


Namespace LorroTix
''' <summary>
''' One update step: it satisfies IUpdateBD through the Bd, CreatedOn and Run members and supplies
''' the ChildRun and Version overrides that RegularHelper declares. It keeps no instance state, so
''' each run rebuilds its factor list from scratch.
''' </summary>
Class Regular_2012226
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"



    ''' <summary>
    ''' Target database for every SQL.X call in ChildRun. Because it is a fixed enum member, the
    ''' step always writes to the same database whatever school key is passed in.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    ''' <summary>
    ''' Fixed timestamp exposed through IUpdateBD. A new Date is built on each read, but every read
    ''' returns an equal value, so callers can compare or sort steps by it.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 8, 27, 10, 30, 0)
        End Get
    End Property

#End Region

#Region "Public Methods"


    ''' <summary>
    ''' Entry point required by IUpdateBD. It declares Overloads because RegularHelper also has a
    ''' Run, and it does nothing itself beyond handing pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    ''' <summary>
    ''' Does the table work in three ordered stages: the column step, the deactivation UPDATE, then
    ''' the INSERT loop. The school key is received but none of the statements below use it, so
    ''' every call writes the same rows.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The whole list is built before any SQL runs, so the rows are inserted in the order
        ' DaNovaListaDeFatores adds them.
        Dim l As List(Of FatorNee) = DaNovaListaDeFatores()

        ' The UPDATE and INSERT below both name the Ativo column, so this column step has to come
        ' first. Nothing is passed as the last argument.
        CriaCampo("Ativo", "E_FactoresNEE", BDs.DataType.BIT, Nothing)

        ' There is no WHERE clause, so every row already in the table is set inactive. Existing
        ' rows are kept rather than deleted. If the step runs a second time, the rows inserted on
        ' the first run also drop to Ativo = 0, and a fresh active set is added beside them.
        SQL.X(Bd, "UPDATE E_FactoresNEE SET Ativo = 0 ", SQL.EmptyParam)

        ' Placeholders {0} to {4} sit inside single quotes and are written as text. {5} is
        ' unquoted so that the Ativo bit goes in as a number. The column order here is TipoFactor,
        ' Capitulo, DescricaoCapitulo, Codigo, DescricaoFuncao, which differs from the FatorNee
        ' constructor's parameter order.
        Const sqlClean = "INSERT INTO E_FactoresNEE (TipoFactor,Capitulo,DescricaoCapitulo,Codigo,DescricaoFuncao,Ativo) VALUES ('{0}','{1}','{2}','{3}','{4}',{5})"
        ' Holds the entry being written. It is assigned at the top of each pass and read only
        ' within that same pass.
        Dim lastItem As FatorNee

        ' Each iteration runs its own SQL.X call, so the rows go in one statement at a time.
        For Each Item In l
            lastItem = Item

            ' The arguments follow the column order of sqlClean, not the constructor order. For
            ' the first entry this produces VALUES ('FC','1','Funções Mentais','b110','Funções da
            ' consciência',1). The literal 1 marks each new row active, in contrast to the 0
            ' written by the earlier UPDATE.
            SQL.X(Bd, sqlClean.FormatWith(lastItem.TipoFator, lastItem.Capitulo, lastItem.DescricaoCapitulo, lastItem.Codigo, lastItem.Descricao, 1), SQL.EmptyParam)
        Next
    End Sub

    ''' <summary>
    ''' Plain carrier for one factor row. It has no logic, and its properties are read only by the
    ''' INSERT formatting in ChildRun.
    ''' </summary>
    Private Class FatorNee
        Public Property TipoFator As String
        Public Property DescricaoCapitulo As String
        Public Property Codigo As String
        Public Property Descricao As String
        ''' <summary>
        ''' Chapter number kept as text. The numbering restarts for each factor type (FC runs 1 to
        ''' 7, AP 1 to 9, FA 1 to 5), so a chapter is only identified by pairing it with TipoFator.
        ''' </summary>
        Public Property Capitulo As String

        ''' <summary>
        ''' Parameter order is type, chapter description, code, description, chapter number, with
        ''' the chapter number last. Calls below must keep that order, or the number and the
        ''' descriptions land in the wrong columns. For example, "1" as the fifth argument becomes
        ''' Capitulo.
        ''' </summary>
        Public Sub New(tipoFator As String, descricaoCapitulo As String, codigo As String, descricao As String, capitulo As String)
            Me.TipoFator = tipoFator
            Me.DescricaoCapitulo = descricaoCapitulo
            Me.Codigo = codigo
            Me.Descricao = descricao
            Me.Capitulo = capitulo
        End Sub
    End Class

    ''' <summary>
    ''' Builds the full fixed catalogue in memory, with no database access, and returns a new list
    ''' on every call. Entries are grouped by type, then by chapter, and code numbers rise within
    ''' each chapter. Each code's leading letter follows its type: b for FC, d for AP, e for FA.
    ''' </summary>
    Private Function DaNovaListaDeFatores() As List(Of FatorNee)
        Dim l As New List(Of FatorNee)


        ' FC block, 51 entries from here through b780. Chapter "1" holds the b1xx codes, and every
        ' entry in a chapter repeats the same chapter description string.
        l.Add(New FatorNee("FC", "Funções Mentais", "b110", "Funções da consciência", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b114", "Funções da orientação no espaço e no tempo", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b117", "Funções intelectuais", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b122", "Funções psicossociais globais", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b125", "Funções intrapessoais", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b126", "Funções do temperamento e da personalidade", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b134", "Funções do sono", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b140", "Funções da atenção", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b144", "Funções da memória", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b147", "Funções psicomotoras", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b152", "Funções emocionais", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b156", "Funções da percepção", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b163", "Funções cognitivas básicas", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b164", "Funções cognitivas de nível superior", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b167", "Funções mentais da linguagem", "1"))
        l.Add(New FatorNee("FC", "Funções Mentais", "b172", "Funções do cálculo", "1"))
        ' Chapter change within FC: the codes move to b2xx, and both the description and the
        ' chapter number change together to "2".
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b210", "Funções da visão", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b215", "Funções dos anexos do olho", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b230", "Funções auditivas", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b235", "Funções vestibulares", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b250", "Função gustativa", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b255", "Função olfactiva", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b260", "Função proprioceptiva", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b265", "Função táctil", "2"))
        l.Add(New FatorNee("FC", "Funções sensoriais e dor", "b280", "Sensação de dor", "2"))
        l.Add(New FatorNee("FC", "Funções da voz e da fala", "b310", "Funções da voz", "3"))
        l.Add(New FatorNee("FC", "Funções da voz e da fala", "b320", "Funções de articulação", "3"))
        l.Add(New FatorNee("FC", "Funções da voz e da fala", "b330", "Funções da fluência e do ritmo da fala", "3"))
        ' Chapter "4" descriptions are long strings repeated verbatim on each of its six entries.
        ' Any edit has to be applied to all six, or the rows for one chapter will carry different
        ' chapter texts.
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b410", "Funções cardíacas", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b420", "Funções da pressão arterial", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b429", "Funções cardiovasculares, não especificadas", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b430", "Funções do sistema hematológico", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b435", "Funções do sistema imunológico", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho cardiovascular, dos sistemas hematológico e imunológico e do aparelho respiratório", "b440", "Funções da respiração", "4"))
        l.Add(New FatorNee("FC", "Funções do aparelho digestivo e dos sistemas metabólicos e endócrino", "b515", "Funções digestivas", "5"))
        l.Add(New FatorNee("FC", "Funções do aparelho digestivo e dos sistemas metabólicos e endócrino", "b525", "Funções de defecação", "5"))
        l.Add(New FatorNee("FC", "Funções do aparelho digestivo e dos sistemas metabólicos e endócrino", "b530", "Funções de manutenção do peso", "5"))
        l.Add(New FatorNee("FC", "Funções do aparelho digestivo e dos sistemas metabólicos e endócrino", "b555", "Funções das glândulas endócrinas", "5"))
        l.Add(New FatorNee("FC", "Funções do aparelho digestivo e dos sistemas metabólicos e endócrino", "b560", "Funções de manutenção do crescimento", "5"))
        l.Add(New FatorNee("FC", "Funções genito-urinárias e reprodutivas", "b620", "Funções miccionais", "6"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b710", "Funções relacionadas com a mobilidade das articulações", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b715", "Estabilidade das funções das articulações", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b730", "Funções relacionadas com a força muscular", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b735", "Funções relacionadas com o tónus muscular", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b740", "Funções relacionadas com a resistência muscular", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b750", "Funções relacionadas com reflexos motores", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b755", "Funções relacionadas com reacções motoras involuntárias", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b760", "Funções relacionadas com o controlo do mov. voluntário", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b765", "Funções relacionadas com o controlo do mov. involuntário", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b770", "Funções relacionadas com o padrão de marcha", "7"))
        l.Add(New FatorNee("FC", "Funções neuromusculoesqueléticas e funções relacionadas com o movimento", "b780", "Funções relacionadas c/ os músculos e funções do mov.", "7"))
        ' AP block, 70 entries from d110 through d920. The chapter numbers start again at "1" even
        ' though FC already used 1 to 7.
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d110", "Observar", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d115", "Ouvir", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d130", "Imitar", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d131", "Aprender através da interacção com os objectos", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d132", "Adquirir informação", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d133", "Adquirir linguagem", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d134", "Desenvolvimento da linguagem", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d137", "Adquirir conceitos", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d140", "Aprender a ler", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d145", "Aprender a escrever", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d150", "Aprender a calcular", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d155", "Adquirir competências", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d160", "Concentrar a atenção", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d161", "Dirigir a atenção", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d163", "Pensar", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d166", "Ler", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d170", "Escrever", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d172", "Calcular", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d175", "Resolver problemas", "1"))
        l.Add(New FatorNee("AP", "Aprendizagem e aplicação de conhecimentos", "d177", "Tomar decisões", "1"))
        l.Add(New FatorNee("AP", "Tarefas e exigências gerais", "d210", "Levar a cabo uma tarefa única", "2"))
        l.Add(New FatorNee("AP", "Tarefas e exigências gerais", "d220", "Levar a cabo tarefas múltiplas", "2"))
        l.Add(New FatorNee("AP", "Tarefas e exigências gerais", "d230", "Levar a cabo a rotina diária", "2"))
        l.Add(New FatorNee("AP", "Tarefas e exigências gerais", "d250", "Controlar o seu próprio comportamento", "2"))
        l.Add(New FatorNee("AP", "Comunicação", "d310", "Comunicar e receber mensagens orais", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d315", "Comunicar e receber mensagens não verbais", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d325", "Comunicar e receber mensagens escritas", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d330", "Falar", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d331", "Produções pré-linguísticas", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d332", "Cantar", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d335", "Produzir mensagens não verbais", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d340", "Produzir mensagens na linguagem formal dos sinais", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d345", "Escrever mensagens", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d350", "Conversação", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d355", "Discussão", "3"))
        l.Add(New FatorNee("AP", "Comunicação", "d360", "Utilização de dispositivos e de técnicas de comunicação", "3"))
        l.Add(New FatorNee("AP", "Mobilidade", "d410", "Mudar as posições básicas do corpo", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d415", "Manter a posição do corpo", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d420", "Auto-transferências", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d430", "Levantar e transportar objectos", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d435", "Mover objectos com os membros inferiores", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d440", "Actividades de motricidade fina da mão", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d445", "Utilização da mão e do braço", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d446", "Utilização de movimentos finos do pé", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d450", "Andar", "4"))
        l.Add(New FatorNee("AP", "Mobilidade", "d455", "Deslocar-se", "4"))
        ' Chapter "5" of AP reuses the chapter number that FC gives to its digestive functions,
        ' but TipoFator keeps these rows apart.
        l.Add(New FatorNee("AP", "Auto-cuidados", "d510", "Lavar-se", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d520", "Cuidar de partes do corpo", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d530", "Higiene pessoal relacionada com as excreções", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d540", "Vestir-se", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d550", "Comer", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d560", "Beber", "5"))
        l.Add(New FatorNee("AP", "Auto-cuidados", "d571", "Cuidar da sua própria segurança", "5"))
        l.Add(New FatorNee("AP", "Vida doméstica", "d620", "Adquirir bens e serviços", "6"))
        l.Add(New FatorNee("AP", "Vida doméstica", "d630", "Preparar refeições", "6"))
        l.Add(New FatorNee("AP", "Vida doméstica", "d640", "Realizar o trabalho doméstico", "6"))
        l.Add(New FatorNee("AP", "Vida doméstica", "d650", "Cuidar dos objectos domésticos", "6"))
        l.Add(New FatorNee("AP", "Interacções e relacionamentos interpessoais", "d710", "Interacções interpessoais básicas", "7"))
        l.Add(New FatorNee("AP", "Interacções e relacionamentos interpessoais", "d720", "Interacções interpessoais complexas", "7"))
        l.Add(New FatorNee("AP", "Interacções e relacionamentos interpessoais", "d730", "Relacionamento com estranhos", "7"))
        l.Add(New FatorNee("AP", "Interacções e relacionamentos interpessoais", "d740", "Relacionamento formal", "7"))
        l.Add(New FatorNee("AP", "Interacções e relacionamentos interpessoais", "d750", "Relacionamentos sociais informais", "7"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d815", "Educação pré-escolar", "8"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d816", "Vida pré-escolar e actividades relacionadas", "8"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d820", "Educação escolar", "8"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d825", "Formação profissional", "8"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d835", "Vida escolar e actividades relacionadas", "8"))
        l.Add(New FatorNee("AP", "Áreas principais da vida", "d880", "Envolvimento nas brincadeiras", "8"))
        l.Add(New FatorNee("AP", "Vida comunitária, social e cívica", "d910", "Vida comunitária", "9"))
        l.Add(New FatorNee("AP", "Vida comunitária, social e cívica", "d920", "Recreação e lazer", "9"))
        ' FA block, 31 entries from e110 through e595, bringing the list to 152 entries in all.
        ' Chapters "1" to "5" again restart the numbering.
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e110", "Para consumo pessoal (alimentos, medicamentos)", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e115", "Para uso pessoal na vida diária", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e120", "Para facilitar a mobilidade e o transporte pessoal", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e125", "Para a comunicação", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e130", "Para a educação", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e135", "Para o trabalho", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e140", "Para a cultura, a recreação e o desporto", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e150", "Arquitectura, construção e acabamentos de prédios de utilização pública", "1"))
        l.Add(New FatorNee("FA", "Produtos e Tecnologias", "e155", "Arquitectura, construção e acabamentos de prédios para uso privado", "1"))
        l.Add(New FatorNee("FA", "Ambiente Natural e Mudanças Ambientais feitas pelo Homem", "e225", "Clima", "2"))
        l.Add(New FatorNee("FA", "Ambiente Natural e Mudanças Ambientais feitas pelo Homem", "e240", "Luz", "2"))
        l.Add(New FatorNee("FA", "Ambiente Natural e Mudanças Ambientais feitas pelo Homem", "e250", "Som", "2"))
        ' Chapter "3" jumps straight from the e2xx codes to e310. The codes in each chapter are a
        ' selection of numbers, not a contiguous run.
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e310", "Família próxima", "3"))
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e320", "Amigos", "3"))
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e325", "Conhecidos, pares, colegas, vizinhos e membros da comunidade", "3"))
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e330", "Pessoas em posição de autoridade", "3"))
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e340", "Prestadores de cuidados pessoais e assist. pessoais", "3"))
        l.Add(New FatorNee("FA", "Apoio e Relacionamentos", "e360", "Outros profissionais", "3"))
        l.Add(New FatorNee("FA", "Atitudes", "e410", "Atitudes individuais dos membros da família próxima", "4"))
        l.Add(New FatorNee("FA", "Atitudes", "e420", "Atitudes individuais dos amigos", "4"))
        l.Add(New FatorNee("FA", "Atitudes", "e425", "Atitudes individuais de conhecidos, pares, colegas e membros da comunidade", "4"))
        l.Add(New FatorNee("FA", "Atitudes", "e440", "Atitudes individuais de prestadores de cuidados pessoais e assistentes pessoais", "4"))
        l.Add(New FatorNee("FA", "Atitudes", "e450", "Atitudes individuais de profissionais de saúde", "4"))
        l.Add(New FatorNee("FA", "Atitudes", "e465", "Normas, práticas e ideologias sociais", "4"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e515", "Relacionados com a arquitectura e a construção", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e540", "Relacionados com os transportes", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e570", "Relacionados com a segurança social", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e575", "Relacionados com o apoio social geral", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e580", "Relacionados com a saúde", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e590", "Relacionados com o trabalho e o emprego", "5"))
        l.Add(New FatorNee("FA", "Serviços, Sistemas e Políticas", "e595", "Relacionados com o sistema político", "5"))

        ' The caller receives the list in insertion order, and ChildRun writes it in that order.
        Return l
    End Function

    ''' <summary>
    ''' Version label for this step as a string of the form "2012.226", matching the digits in the
    ''' class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.226"
    End Function

#End Region


End Class
End Namespace
