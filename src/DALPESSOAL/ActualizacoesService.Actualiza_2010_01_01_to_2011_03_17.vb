' Holds the personnel module's database update steps and the error logging they report through.
' Each Actualiza_ method applies one batch of changes in a fixed order: it creates tables, adds,
' renames, retypes or drops columns, and inserts or renames reference rows such as categories,
' contract types, parishes, schools, teaching groups and pay items. Later batches add columns to
' tables that earlier batches create, so the batches must run in the order they appear here.
' GravaVersao stores a version string once. EscreveLogErro writes each error to the Windows event
' log and also appends it to a Shared list, which every instance of the class uses.
Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService

    ''' <summary>
    ''' Shared across all instances. It collects the formatted, multi-line messages that
    ''' EscreveLogErro appends, in the order the errors occur.
    ''' </summary>
    Private Shared ListaErrosActualizacaoWeb As Generic.List(Of String)

    ''' <summary>
    ''' Writes one entry to a Windows event log and registers the source first if needed. It returns
    ''' True when the write succeeds and False when any exception is raised, so a logging problem
    ''' never reaches the caller as an exception.
    ''' </summary>
    Private Shared Function WriteToEventLog(ByVal Entry As String, _
       Optional ByVal AppName As String = "VB.NET Application", _
       Optional ByVal EventType As EventLogEntryType = EventLogEntryType. _
       Error, Optional ByVal LogName As String = "Application") As Boolean

        ' Declared outside the Try so that the Finally block can dispose it on both the success
        ' path and the failure path.
        Dim objEventLog As New EventLog()

        Try

            ' SourceExists and CreateEventSource can throw, for example when the process lacks
            ' permission to read or register sources. That case ends in the Catch and returns
            ' False.
            If Not EventLog.SourceExists(AppName) Then

                EventLog.CreateEventSource(AppName, LogName)

            End If

            ' The Source must be set before WriteEntry, which tags the entry with the AppName
            ' registered above.
            objEventLog.Source = AppName

            objEventLog.WriteEntry(Entry, EventType)

            Return True

        Catch Ex As Exception

            ' The exception is discarded, so the caller learns only that the write failed, not
            ' why.
            Return False

        Finally
            objEventLog.Dispose()
        End Try
    End Function

#If Not teste Then
    ''' <summary>
    ''' Only compiled when the teste compilation constant is unset or false. It records one error in
    ''' two formats: a one-line entry for the event log and a longer entry for the Shared list.
    ''' </summary>
    Public Shared Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)

        Dim SCVersao As String = ""

        ' Single-line form for the event log: the current time, the type and the error text,
        ' joined by " // ".
        SCVersao = CStr(Now) & " // " & Tipo & " // " & Erro

        Dim MsgParaLista As String
        ' List form: the time, a PESSOAL tag holding VersaoParaFicheiroErro in parentheses and the
        ' type, then a blank line before the error text, so the text starts on its own paragraph.
        MsgParaLista = CStr(Now) & " » PESSOAL (" & VersaoParaFicheiroErro & ") - " & Tipo & vbNewLine & vbNewLine & Erro

        ' Uses "Pessoal_Site" as the source and the default "Application" log. The Boolean result
        ' is not checked, so the message is still added to the list when the event log write
        ' fails.
        WriteToEventLog(SCVersao, "Pessoal_Site", EventLogEntryType.Error)
        ListaErrosActualizacaoWeb.Add(MsgParaLista)

    End Sub
#End If

    ''' <summary>
    ''' Shared version text. EscreveLogErro puts it into every list message inside the parentheses
    ''' after PESSOAL.
    ''' </summary>
    Private Shared VersaoParaFicheiroErro As String

    ''' <summary>
    ''' Saves a Versao row for pVersao unless one already exists, so calling it again with the same
    ''' string adds no duplicate.
    ''' </summary>
    Private Sub GravaVersao(ByVal pVersao As String)

        Dim queryVer As New Versao(Versao.Columns.Ver, pVersao)

        ' The lookup by the Ver column comes first. When IsNew is False, a matching record was
        ' found and nothing is written.
        If Not queryVer.IsNew Then Exit Sub

        Dim objVer As New Versao(0)
        objVer.Ver = pVersao
        ' Data keeps only the date part of the current time. Hora, set on the next line, keeps the
        ' full timestamp.
        objVer.Data = Date.Now.Date
        objVer.Hora = Date.Now
        objVer.Save()

    End Sub

#Region "Actualizações do Pessoal"
    ''' <summary>
    ''' First and largest batch. It creates the tables first, then adds the columns, then renames
    ''' columns, and only after that seeds reference data, so every column and row it touches
    ''' already has its table.
    ''' </summary>
    Private Sub Actualiza_2010_01_01()

        'Tabelas para o subsidio Familiar:
        CriaTabela("PessoalDescontos")
        CriaTabela("PessoalDescendentes")

        'Tabela para a nova gestão documental:
        CriaTabela("GestaoDocumental_Categorias")
        CriaTabela("GestaoDocumental_Documentos")
        CriaTabela("GestaoDocumental_DocumentosPrivados")

        'Tabelas necessarias para a Nova Avaliação de Desempenho
        CriaTabela("FaltasDescontaTempoServico")
        CriaTabela("PessoalTempoServicoFaltas")
        CriaTabela("TabelaAvaliacaoDesempenho")

        'Campos Necessários
        CriaCampo("FK_TabelaUtilizadores", "Pessoal", "INT NULL")
        CriaCampo("SegFaltaDia", "ComunicacaoFaltas", "BIT NULL")
        CriaCampo("AnoLectivo", "VencimentosAnosCivis", "VARCHAR(50) NULL")
        CriaCampo("AnoLectivoActivo", "VencimentosAnosCivis", "BIT NULL")
        CriaCampo("MotivoFalta", "FaltasFuncionarios", "VARCHAR(255) NULL")
        CriaCampo("FaltaMarcadaSecretaria", "ComunicacaoFaltas", "BIT NULL")
        CriaCampo("FK_ComunicacaoFalta", "FaltasFuncionarios", "INT NULL")
        CriaCampo("GrupoComunicacao", "ComunicacaoFaltas", "INT NULL")
        CriaCampo("CreatedOn", "ComunicacaoFaltas", "DATETIME NULL")
        CriaCampo("CreatedBy", "ComunicacaoFaltas", "VARCHAR(255) NULL")
        CriaCampo("ModifiedOn", "ComunicacaoFaltas", "DATETIME NULL")
        CriaCampo("ModifiedBy", "ComunicacaoFaltas", "VARCHAR(255) NULL")
        CriaCampo("DataAutorizacao", "ComunicacaoFaltas", "DATETIME NULL")
        CriaCampo("ObservacoesAutorizacao", "ComunicacaoFaltas", "VARCHAR(255) NULL")
        CriaCampo("GrupoRegistoFalta", "FaltasFuncionarios", "INT NULL")

        ' GestaoDocumental_DocumentosPrivados is created a few lines above, which is why this
        ' column can be added in the same batch.
        CriaCampo("Tipo", "GestaoDocumental_DocumentosPrivados", "INT NULL")

        'Campos para guardar os dados dos funcionarios, historicos:
        CriaCampo("EstaEscola", "PessoalTempoServico", "BIT NULL")
        CriaCampo("TempoDecorrido", "PessoalTempoServico", "INT NULL")
        CriaCampo("TempoDescontar", "PessoalTempoServico", "INT NULL")
        CriaCampo("FK_Vinculo", "PessoalTempoServico", "INT NULL")
        CriaCampo("FK_Grupo", "PessoalTempoServico", "INT NULL")
        CriaCampo("DataDR", "PessoalTempoServico", "DATETIME NULL")
        CriaCampo("Horario", "PessoalTempoServico", "INT NULL")
        CriaCampo("HorarioCompleto", "PessoalTempoServico", "INT NULL")
        CriaCampo("FK_Avaliacao", "PessoalTempoServico", "INT NULL")
        CriaCampo("FeriasConcedidas", "PessoalTempoServico", "INT NULL")
        CriaCampo("FeriasAcumuladas", "PessoalTempoServico", "INT NULL")
        CriaCampo("FeriasGozadas", "PessoalTempoServico", "INT NULL")
        CriaCampo("FeriasFaltas", "PessoalTempoServico", "INT NULL")

        'Alterações de nomes de campos
        AlteraNomeCampo("ComunicacaoFaltas", "Processo", "FK_Funcionario")
        AlteraNomeCampo("FaltasFuncionarios", "Executivo", "RectificarRegistoFalta")

        ' Takes the table and the name of the primary key constraint.
        ColocaPrimaryKey("TabFeriados", "PK_TabFeriado")

        'Verifica se os nomes da Situação Profissional Estão todos iguais ao nome de Agrupamento)
        AlterarNomeSituacaoProfissionalAgrupamento()

        'Categorias Profissionais com a existencia de Grupos de Docência!
        'Promove toda a nova estrutura necessarios para a nova classificação das categorias profissionais (Vinculos)
        CriaCategoriaProfissionalDocente(289, "ME100", "EDUCADORES INFÂNCIA - CONTRATADO - Contrato Trabalho Termo Resolutivo", 100)
        CriaCategoriaProfissionalDocente(290, "ME101", "PROFESSORES DO 1º CICLO - CONTRATADO - Contrato Trabalho Termo Resolutivo", 101)
        CriaCategoriaProfissionalDocente(291, "ME102", "PROFESSORES DO 2º E 3º CICLOS E SEC. - CONTRATADO - Contrato Trabalho Termo Resolutivo", 102)
        CriaCategoriaProfissionalDocente(292, "ME103", "EDUCADORES INFÂNCIA - QUADRO REGIONAL - Nomeação Definitiva", 103)
        CriaCategoriaProfissionalDocente(293, "ME104", "PROFESSORES DO 1º CICLO - QUADRO REGIONAL - Nomeação Definitiva", 104)
        CriaCategoriaProfissionalDocente(294, "ME105", "PROFESSORES DO 2º E 3º CICLOS E SEC. - QUADRO REGIONAL - Nomeação Definitiva", 105)
        CriaCategoriaProfissionalDocente(295, "ME106", "EDUCADORES INFÂNCIA - QUADRO REGIONAL - Nomeação Provisória", 106)
        CriaCategoriaProfissionalDocente(296, "ME107", "PROFESSORES DO 1º CICLO - QUADRO REGIONAL - Nomeação Provisória", 107)
        CriaCategoriaProfissionalDocente(297, "ME108", "PROFESSORES DO 2º E 3º CICLOS E SEC. - QUADRO REGIONAL - Nomeação Provisória", 108)

        'Verifica Todas as Categorias Profissionais não Docentes
        VerificaCategoriasProfissionaisNaoDocentes()

        'Colocar os nomes das categorias sem Códigos
        AlteraNomeCategoriaProfissional(280, "Professor de Educação Especial - Contratado", 0)
        AlteraNomeCategoriaProfissional(277, "Professor de Educação Especial - QZP - Nomeação Definitiva", 0)
        AlteraNomeCategoriaProfissional(278, "Professor de Educação Especial - QZP - Nomeação Provisória", 0)

        AlteraNomeCategoriaProfissional(259, "Educador de Infância - Contratado", 0)
        AlteraNomeCategoriaProfissional(263, "Educador de Infância - QZP - Nomeação Definitiva", 0)
        AlteraNomeCategoriaProfissional(264, "Educador de Infância - QZP - Nomeação Provisória", 0)

        AlteraNomeCategoriaProfissional(265, "Professor do 1º Ciclo - Contratado", 0)
        AlteraNomeCategoriaProfissional(269, "Professor do 1º Ciclo - QZP - Nomeação Definitiva", 0)
        AlteraNomeCategoriaProfissional(270, "Professor do 1º Ciclo - QZP - Nomeação Provisória", 0)

        AlteraNomeCategoriaProfissional(229, "Professor Estagiario", 142)

        AlteraNomeCategoriaProfissional(272, "Professor do 3º Ciclo e Sec - Contratado", 0)

        ' These follow the same +189 rule as the first docente group: 143 + 189 = 332 with
        ' "ME143".
        CriaCategoriaProfissionalDocente(332, "ME143", "Professor do 2º Ciclo - Contratado com Hab. Própria", 143)
        CriaCategoriaProfissionalDocente(333, "ME144", "Professor do 2º Ciclo - Contratado com Hab. Suficiente", 144)
        CriaCategoriaProfissionalDocente(334, "ME145", "Professor do 2º Ciclo - Contratado sem Habilitação Legal", 145)

        CriaCategoriaProfissionalDocente(335, "ME146", "Professor do 3º Ciclo e Sec - Contratado com Hab. Própria", 146)
        CriaCategoriaProfissionalDocente(336, "ME147", "Professor do 3º Ciclo e Sec - Contratado com Hab. Suficiente", 147)
        CriaCategoriaProfissionalDocente(337, "ME148", "Professor do 3º Ciclo e Sec - Contratado sem Habilitação Legal", 148)

        CriaCategoriaProfissionalDocente(338, "ME149", "Professor do 3º Ciclo e Sec - Quadro - Nomeação Definitiva", 149)
        CriaCategoriaProfissionalDocente(339, "ME150", "Professor do 3º Ciclo e Sec - Quadro - Nomeação Provisória", 150)
        CriaCategoriaProfissionalDocente(340, "ME151", "Professor do 3º Ciclo e Sec - QZP - Nomeação Definitiva", 151)
        CriaCategoriaProfissionalDocente(341, "ME152", "Professor do 3º Ciclo e Sec - QZP - Nomeação Provisória", 152)

        CriaCategoriaProfissionalDocente(342, "ME153", "Docente em Ano Probatório", 153)
        CriaCategoriaProfissionalDocente(343, "ME154", "Docente em Pré-Carreira", 154)
        CriaCategoriaProfissionalDocente(344, "ME155", "Docente do nível 2", 155)

        'FIM - Categorias Profissionais com a existencia de Grupos de Docência!!!

        'Novos grupos de Categorias Profissionais

        CriaNovoVinculo(8, 10, "Contratado - Contrato Trabalho Termo Resolutivo")
        CriaNovoVinculo(9, 11, "Quadro Regional")
        CriaNovoVinculo(10, 12, "Contrato Prestação de Serviços")
        CriaNovoVinculo(11, 13, "Quadro de Nomeação Transitória")

        'Passagem com os novos dados da Tabela de Vinculos
        AlteraNomeVinculo(1, "Quadro de Nomeação Definitiva")
        AlteraNomeVinculo(2, "Quadro de Nomeação Provisória")
        AlteraNomeVinculo(3, "Contratado por Tempo Indeterminado")
        AlteraNomeVinculo(8, "Contratado a Termo Resolutivo")

        'Regularização da tabela freguesias portuguesas
        AlteraNomeFreguesia(4378, "NOSSA Srª DA CONCEIÇÃO")
        AlteraNomeFreguesia(4379, "SÃO PEDRO")
        AlteraNomeFreguesia(4380, "SÉ")
        AlteraNomeFreguesia(4381, "SANTA LUZIA")
        AlteraNomeFreguesia(4444, "ANGÚSTIAS")
        AlteraNomeFreguesia(4445, "CONCEIÇÃO")
        AlteraNomeFreguesia(4446, "MATRIZ")

        'Regularização da tabela de escolas portuguesas

        'O erro do nome “Francisco Ornelas da Camara” que devia ser “Francisco Ornelas da Câmara”
        AlteraNomeEscola(9416, "EB1,2/JI Francisco Ornelas da Câmara (Terceira)")

        'O erro do nome “EB 1 de Norte Grande” que devia ser “EB 1 de Norte Grande (São Jorge)”
        AlteraNomeEscola(9447, "EB1/JI de Norte Grande (São Jorge)")

        'O erro do nome “EB 1 de Rosais” que devia ser “Eb1/jI Rosais” 
        AlteraNomeEscola(9448, "EB1/JI de Rosais (São Jorge)")

        'No concelho de 100 Corresponde ao distrito de Ponta delgada:
        CriarNovaEscola(23100500, True, 23102203, "EB1 de Chã Lomba da Cruz (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 23040901, "Conservatório Regional de Ponta Delgada (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 23010701, "Escola Secundária Antero de Quental (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 23020701, "Escola Secundária Domingos Rebelo (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 23030701, "Escola Secundária das Laranjeiras (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 23050801, "Escola Profissional das Capelas (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 25010701, "Escola Secundária da Ribeira Grande (São Miguel)", "", 0)
        CriarNovaEscola(0, True, 21010701, "Escola Secundária da Lagoa (São Miguel)", "", 0)

        'No conselho de 300 corresponde ao distrito na Terceira:
        CriarNovaEscola(0, True, 31010701, "Escola Secundária Jerónimo Emiliano de Andrade (Terceira)", "", 0)
        CriarNovaEscola(0, True, 32010701, "Escola Secundária Vitorino Nemésio (Terceira)", "", 0)

        'No concelho 500 de São Jorge
        CriarNovaEscola(0, True, 51022501, "EB1,2,3/JI da Vila do Topo (São Jorge)", "", 0)

        'No concelho 700 do Faial
        CriarNovaEscola(0, True, 71030901, "Conservatório Regional da Horta (Faial)", "", 0)
        CriarNovaEscola(0, True, 71010701, "Escola Secundária Dr. Manuel de Arriaga (Faial)", "", 0)

        'No concelho 900 das Corvo
        CriarNovaEscola(0, True, 91010500, "EB1,2,3 Mouzinho da Silveira (Corvo)", "", 0)

        'Novos Grupos de docência
        CriaNovoGrupoDocencia(53, "120", "Educação Especial - Pré-escolar e 1º Ciclo Ensino Básico", 100)
        CriaNovoGrupoDocencia(54, "700", "Educação Especial - 1º e 2º Ciclos Ensino Básico e Secundário", 101)

        ' These columns are added after the category and school seeding above, so they cannot
        ' affect those inserts.
        CriaCampo("Abreviatura", "ME_Acessos", "VARCHAR(50) NULL")
        CriaCampo("RemuneracaoTransitoria", "Pessoal", "FLOAT NULL")
        CriaCampo("DataRemuneracaoTransitoria", "Pessoal", "DATETIME NULL")
        CriaCampo("PosicaoRemuneratoria", "Escaloes", "VARCHAR(50) NULL")

        'Categorias Profissionais não docentes com os respectivos escalões
        Dim Escaloes As New List(Of DTOEscaloesPessoal)
        ' In each entry the amount matches the fifth argument times 343.28 divided by 100, with
        ' 343.28 being the value later passed to CriaCategoriaProfissionalNaoDocente. For example
        ' 199 × 343.28 / 100 = 683.13 and 380 × 343.28 / 100 = 1304.46. The last argument numbers
        ' the entries from "1".
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 199, 683.13, "", "", "1"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 230, 789.54, "", "", "2"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 244, 837.6, "", "", "3"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "9", 0, 260, 892.53, "", "", "4"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "10", 0, 275, 944.02, "", "", "5"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "11", 0, 290, 995.51, "", "", "6"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "12", 0, 305, 1047.0, "", "", "7"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "13", 0, 320, 1098.5, "", "", "8"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "14", 0, 335, 1149.99, "", "", "9"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "15", 0, 350, 1201.48, "", "", "10"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "16", 0, 365, 1252.97, "", "", "11"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "17", 0, 380, 1304.46, "", "", "12"))
        ' Follows the +189 id rule: 156 + 189 = 345, with code "ME156".
        CriaCategoriaProfissionalNaoDocente(345, "ME156", "ASSISTENTE TÉCNICO", 156, 343.28, Escaloes)

        ' Clearing empties the list before refilling, so at the time of each call the list holds
        ' only that category's entries.
        Escaloes.Clear()
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "1", 0, 131, 450.0, "", "", "1"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "2", 0, 155, 532.08, "", "", "2"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "3", 0, 170, 583.58, "", "", "3"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "4", 0, 185, 635.07, "", "", "4"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "5", 0, 199, 683.18, "", "", "5"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "6", 0, 215, 738.05, "", "", "6"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "7", 0, 230, 789.54, "", "", "7"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "8", 0, 244, 837.6, "", "", "8"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "9", 0, 260, 892.53, "", "", "9"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "10", 0, 275, 944.02, "", "", "10"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "11", 0, 290, 995.51, "", "", "11"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "12", 0, 305, 1047.0, "", "", "12"))
        CriaCategoriaProfissionalNaoDocente(346, "ME157", "ASSISTENTE OPERACIONAL", 157, 343.28, Escaloes)

        Escaloes.Clear()
        ' Here the third argument rises by 4 up to "39" and then by 3. The amounts keep the same
        ' rule, for example 980 × 343.28 / 100 = 3364.14.
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "11", 0, 290, 995.51, "", "", "1"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "15", 0, 350, 1201.48, "", "", "2"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "19", 0, 410, 1407.45, "", "", "3"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "23", 0, 470, 1613.42, "", "", "4"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "27", 0, 530, 1819.38, "", "", "5"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "31", 0, 590, 2025.35, "", "", "6"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "35", 0, 650, 2231.32, "", "", "7"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "39", 0, 710, 2437.29, "", "", "8"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "42", 0, 755, 2591.76, "", "", "9"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "45", 0, 800, 2746.24, "", "", "10"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "48", 0, 845, 2900.72, "", "", "11"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "51", 0, 890, 3055.19, "", "", "12"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "54", 0, 935, 3209.67, "", "", "13"))
        Escaloes.Add(New DTOEscaloesPessoal(0, 0, "57", 0, 980, 3364.14, "", "", "14"))
        CriaCategoriaProfissionalNaoDocente(347, "ME158", "TÉCNICO SUPERIOR", 158, 343.28, Escaloes)

    End Sub

    ''' <summary>
    ''' Adds columns to PessoalDescendentes and FaltasDescontaTempoServico, both created in the
    ''' first batch, which therefore must have run already.
    ''' </summary>
    Private Sub Actualiza_2010_05_18()
        CriaTabela("ComunicacaoFaltasDocentesTempos")
        CriaCampo("AbonoFamilia", "PessoalDescendentes", "BIT NULL")

        CriaCampo("Conc30Mais", "FaltasDescontaTempoServico", "BIT NULL")
        CriaCampo("ConcTotal", "FaltasDescontaTempoServico", "BIT NULL")

    End Sub

    ''' <summary>
    ''' Inserts three evaluation classifications by name, then adds an Ordem column to
    ''' TabelaAvaliacaoDesempenho, which was created in the first batch.
    ''' </summary>
    Private Sub Actualiza_2010_07_06()

        'Novas classificações para a avaliação de desempenho documente
        CriaNovaClassificacaoAvalDesemp("Relevante")
        CriaNovaClassificacaoAvalDesemp("Adequado")
        CriaNovaClassificacaoAvalDesemp("Inadequado")
        CriaCampo("Ordem", "TabelaAvaliacaoDesempenho", "INT NULL")
    End Sub

    ''' <summary>
    ''' Creates one table and needs no other changes from this batch.
    ''' </summary>
    Private Sub Actualiza_2010_07_13()
        CriaTabela("PessoalTempoServicoFaltasDiscriminacao")
    End Sub

    ''' <summary>
    ''' Adds employer contribution columns to Pessoal, amount and limit columns to PessoalDescontos
    ''' and Descontos, and creates the family allowance and role tables.
    ''' </summary>
    Private Sub Actualiza_2010_09_16()
        CriaCampo("EntidadePatronalCGA", "Pessoal", "FLOAT NULL")
        CriaCampo("EntidadePatronalSS", "Pessoal", "FLOAT NULL")

        CriaCampo("ValorPercentagem", "PessoalDescontos", "FLOAT NULL")
        CriaCampo("DataLimite", "PessoalDescontos", "DATETIME NULL")
        CriaCampo("DescontaValorPercent", "Descontos", "VARCHAR(50) NULL")
        CriaCampo("ValorDescontar", "Descontos", "FLOAT NULL")

        CriaCampo("Deficiente", "PessoalDescendentes", "BIT NULL")
        CriaTabela("PessoalSubsidioFamiliar")
        CriaTabela("TabelaSubsidioFamiliar")
        CriaTabela("PessoalCargos")

        CriaCampo("FK_Vencimento", "FaltasFuncionarios", "INT NULL")
    End Sub

    ''' <summary>
    ''' Creates the salary-deduction and pay-item tables. It also adds audit columns (CreatedOn,
    ''' CreatedBy, ModifiedOn, ModifiedBy) to TabelaIRSVersao.
    ''' </summary>
    Private Sub Actualiza_2010_09_21()
        CriaTabela("FaltasDescontaVencimento")
        CriaTabela("TabelaRubricas")
        CriaTabela("RubricasDescontaDescontos")
        CriaCampo("Arredondamento", "Descontos", "INT NULL")
        ' TabelaDadosGeraisVencimentos is created here, and the next batch adds
        ' ValorAbonoFalhasIsencaoIRS to it.
        CriaTabela("TabelaDadosGeraisVencimentos")

        CriaTabela("TabelaBonificacoesDeficiencia")

        CriaCampo("CreatedOn", "TabelaIRSVersao", "DATETIME NULL")
        CriaCampo("CreatedBy", "TabelaIRSVersao", "VARCHAR(50) NULL")
        CriaCampo("ModifiedOn", "TabelaIRSVersao", "DATETIME NULL")
        CriaCampo("ModifiedBy", "TabelaIRSVersao", "VARCHAR(50) NULL")

    End Sub

    Private Sub Actualiza_2010_09_27()

        ' Vencimentos is created here. Later batches add columns to it, so this batch must run
        ' before them.
        CriaTabela("Vencimentos")
        CriaTabela("VencimentosAbonos")
        CriaTabela("VencimentosDescontos")
        CriaTabela("VencimentosApagados")

        CriaCampo("ValorAbonoFalhasIsencaoIRS", "TabelaDadosGeraisVencimentos", "FLOAT NULL")

    End Sub

    Private Sub Actualiza_2010_09_28()
        ' Contract type 12 gets 9999 as its second number, unlike the small values used in the
        ' first batch.
        CriaNovoVinculo(12, 9999, "Contrato Emprego Inserção")

        CriaTabela("TiposGratificacoesSuplementos")

        ' Tabelas de Vencimentos por Verbas

        CriaTabela("VencimentosAnoMesActivo")
        CriaTabela("VencimentosSubsidioRefeicao")
        CriaTabela("VencimentosSubFeriasNatal")
        CriaTabela("VencimentosDoenca")
        CriaTabela("VencimentosSubsidioFamiliar")
        CriaTabela("VencimentosHorasExtraordinarias")
        CriaTabela("VencimentosAbonoFalhas")
        CriaTabela("VencimentosTrabalhoNocturno")
        CriaTabela("VencimentosCessacaoFuncoes")
        CriaTabela("VencimentosPremioDesempenho")
        CriaTabela("VencimentosOutrosAbonos")
        CriaTabela("VencimentosBolsaEstudo")
        CriaTabela("VencimentosPrestacoesFamiliares")
        CriaTabela("VencimentosOutrasPensoes")
        CriaTabela("VencimentosGratificacoes")
        CriaTabela("VencimentosSuplementos")
        CriaTabela("VencimentosParentalidade")
        CriaTabela("VencimentosParentalidadeMeses")
        CriaTabela("VencimentosParentalidadeDias")
        CriaTabela("VencimentosEmpregoInsercao")

        CriaTabela("VencimentosPessoalLimpeza")

        CriaTabela("VencimentosBase")

        CriaTabela("VencimentosBaseTipoFaltas")
        CriaTabela("VencimentosBaseRetroactivos")

        ' These columns go onto Vencimentos, created by the previous batch.
        CriaCampo("ValorAbonosParaRetroactivo", "Vencimentos", "FLOAT NULL")
        CriaCampo("TaxaIRSParaRetroactivo", "Vencimentos", "FLOAT NULL")
        CriaCampo("TaxaIRSVencimento", "Vencimentos", "FLOAT NULL")

    End Sub

    Private Sub Actualiza_2010_10_21()

        ' Each rename is issued twice, once with 1 and once with 0 as the last argument, so the
        ' item is renamed for both values.
        ActualizacoesFuncoes.AlteraNomeRubricaVencimento("Remunerações por Doença e Maternidade/Paternidade", "Remunerações por Doença", 1)
        ActualizacoesFuncoes.AlteraNomeRubricaVencimento("Remunerações por Doença e Maternidade/Paternidade", "Remunerações por Doença", 0)
        ActualizacoesFuncoes.AlteraNomeRubricaVencimento("Remunerações por Doença e Maternidade/Paternidade (Anos Anteriores)", "Remunerações por Doença (Anos Anteriores)", 1)
        ActualizacoesFuncoes.AlteraNomeRubricaVencimento("Remunerações por Doença e Maternidade/Paternidade (Anos Anteriores)", "Remunerações por Doença (Anos Anteriores)", 0)

        CriaTabela("VencimentosAlteracoes")

        ' The new alteration columns are added before TotalVencAlteracoes is dropped below, so
        ' VencimentosBase keeps a place for alteration values throughout this batch.
        CriaCampo("ValorAlteracoes", "VencimentosBaseTipoFaltas", "FLOAT NULL")
        CriaCampo("TotalDescFaltasAlteracoes", "VencimentosBase", "FLOAT NULL")
        CriaCampo("ValorProcessarAlteracoes", "VencimentosBase", "FLOAT NULL")

        ' Takes the column first and the table second, the same order as CriaCampo.
        ApagaCampo("TotalVencAlteracoes", "VencimentosBase")

    End Sub

    Private Sub Actualiza_2010_10_28()
        CriaTabela("VencimentosDescontosIRS")
        CriaTabela("VencimentosDescontosSegSocial")
    End Sub

    Private Sub Actualiza_2010_11_02()
        CriaTabela("CodigosSituacaoCGA")
        CriaTabela("VencimentosDescontosCGA")

        CriaCampo("DataCriacaoVencimento", "VencimentosApagados", "DATETIME NULL")
        CriaCampo("CreatedByCriacaoVencimento", "VencimentosApagados", "VARCHAR(255) NULL")

    End Sub

    Private Sub Actualiza_2010_11_04()

        ' Takes the table, the old column name and the new one. The renames run before the new
        ' faltas table is created.
        AlteraNomeCampo("VencimentosSubsidioRefeicao", "ValorPorDiaFalta", "ValorFaltas")
        AlteraNomeCampo("VencimentosSubsidioRefeicao", "ValorTotalFaltas", "ValorDiasMenosFaltas")

        CriaTabela("VencimentosSubsidioRefeicaoFaltas")

        CriaTabela("VencimentosBaseFaltasInjustificadas")
        CriaTabela("VencimentosBaseFaltasGreve")
        CriaTabela("VencimentosBaseFaltasJustificadas")

        ' Takes the table, the column and the new SQL type. It changes four columns of
        ' VencimentosAnoMesActivo to FLOAT NULL.
        AlteraTipoDeCampo("VencimentosAnoMesActivo", "Indice100AnteriorD", "FLOAT NULL")
        AlteraTipoDeCampo("VencimentosAnoMesActivo", "Indice100ActualD", "FLOAT NULL")
        AlteraTipoDeCampo("VencimentosAnoMesActivo", "Indice100AnteriorND", "FLOAT NULL")
        AlteraTipoDeCampo("VencimentosAnoMesActivo", "Indice100ActualND", "FLOAT NULL")

    End Sub

    Private Sub Actualiza_2010_11_10()
        ' Adds paired sets of flag and rate-type columns to FaltasDescontaVencimento, one set
        ' prefixed RC_ and one prefixed RSS_.
        CriaCampo("RC_Doenca", "FaltasDescontaVencimento", "BIT NULL")
        CriaCampo("RC_Parentalidade", "FaltasDescontaVencimento", "BIT NULL")
        CriaCampo("RC_ParentalidadeTipoTaxa", "FaltasDescontaVencimento", "INT NULL")

        CriaCampo("RSS_Doenca", "FaltasDescontaVencimento", "BIT NULL")
        CriaCampo("RSS_Parentalidade", "FaltasDescontaVencimento", "BIT NULL")
        CriaCampo("RSS_ParentalidadeTipoTaxa", "FaltasDescontaVencimento", "INT NULL")

        CriaTabela("VencimentosParentalidadeFaltas")
        CriaTabela("VencimentosDoencaFaltas")
        CriaTabela("VencimentosDoencaFaltasPerdaVenc")

    End Sub

    Private Sub Actualiza_2011_02_16()
        ' Adds funding and salary-reduction columns to the pay tables, and alteration columns for
        ' past years to the holiday and Christmas subsidy table.
        CriaCampo("FonteFinanciamento", "Vencimentos", "INT NULL")
        CriaCampo("TaxaReducaoSalarial", "Vencimentos", "FLOAT NULL")

        CriaCampo("ValorAntesReducaoSalarial", "VencimentosAbonos", "FLOAT NULL")

        CriaCampo("AlteracoesObrigatoriasR", "VencimentosBase", "FLOAT NULL")
        CriaCampo("AlteracoesFacultativasR", "VencimentosBase", "FLOAT NULL")
        CriaCampo("RemuneracaoOutrasEscolas", "VencimentosBase", "FLOAT NULL")

        CriaCampo("AlteracoesObrigFAnosAnteriores", "VencimentosSubFeriasNatal", "FLOAT NULL")
        CriaCampo("AlteracoesFacultFAnosAnteriores", "VencimentosSubFeriasNatal", "FLOAT NULL")

        CriaCampo("AlteracoesObrigNAnosAnteriores", "VencimentosSubFeriasNatal", "FLOAT NULL")
        CriaCampo("AlteracoesFacultNAnosAnteriores", "VencimentosSubFeriasNatal", "FLOAT NULL")

        ' The second argument is 0 for the ND codes and 1 for the D codes. The fifth argument is 1
        ' exactly where the description ends in "(Anos Anteriores)", and the sixth is 1 only for
        ' the last four pay items added here.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND580", 0, "010103 B0B9", "Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores)", 1, 0, 21)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND590", 0, "010103 C0B9", "Alterações Facultativas de Posicionamento Remuneratório (Anos Anteriores)", 1, 0, 21)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND600", 0, "010104 B0B9", "Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores)", 1, 0, 22)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND610", 0, "010104 C0B9", "Alterações Facultativas de Posicionamento Remuneratório (Anos Anteriores)", 1, 0, 22)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND620", 0, "010114 B0B9", "Alterações Obrigatórias de Posicionamento Remuneratório (SFN) (Anos Anteriores)", 1, 0, 3)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND630", 0, "010114 C0B9", "Alterações Facultativas de Posicionamento Remuneratório (SFN) (Anos Anteriores)", 1, 0, 3)

        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND640", 0, "010301 A0B0", "Contribuições para ADSE (Ent. Patronal)", 0, 1, 24)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND650", 0, "010301 A0B9", "Contribuições para ADSE (Ent. Patronal) (Anos Anteriores)", 1, 1, 24)

        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D430", 1, "010301 A0A0", "Contribuições para ADSE (Ent. Patronal)", 0, 1, 21)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D440", 1, "010301 A0A9", "Contribuições para ADSE (Ent. Patronal) (Anos Anteriores)", 1, 1, 21)

        ' This new table is created after the pay items above have been added.
        CriaTabela("VencimentosDescontosADSE")

    End Sub

    Private Sub Actualiza_2011_03_17()
        ' Runs the duplicate check for performance evaluations before adding the two columns
        ' below.
        ActualizacoesFuncoes.VerificaAvaliacaoDesempenhoDuplicada()
        CriaCampo("HorarioFonteFinanc242", "PessoalTempoServico", "INT NULL")
        ' FonteFinanciamento was added to Vencimentos in the previous batch. This adds the same
        ' column to VencimentosApagados.
        CriaCampo("FonteFinanciamento", "VencimentosApagados", "INT NULL")
    End Sub

#End Region

End Class
End Namespace
