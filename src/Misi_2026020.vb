Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Update step that registers the training units of five courses. Each course method sets its keys
''' and names once, then makes one CriaUFCD call per unit. Every call uses the same argument order:
''' code, name, hours, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, a flag that is
''' True in every call, and a last number that is always 0.09 of the hours.
''' </summary>
Friend Class Misi_2026020
    Inherits MisiHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Database this step targets; Misi_2026021 returns the same value.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' The value is a constant, so pkEscola and anything MotherRun does cannot change which
            ' database this step reports; aiming the step elsewhere means editing this line.
            Return BdItem.InovarPlus
        End Get
    End Property

    ''' <summary>
    ''' The version string follows the class name, so Misi_2026020 gives "2026.020". Misi_2026021
    ''' uses the same pattern.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The string is a literal, not built from the type name, so renaming or copying the class
        ' leaves it unchanged and it must be edited by hand to keep the pattern.
        Return "2026.020"
    End Function

    ''' <summary>
    ''' Fixed value rather than one read from the clock, so every run on every machine reports the
    ''' same creation time.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' The Date constructor takes year, month, day, hour, minute and second in that order,
            ' and a Date built this way carries no time-zone conversion.
            Return New Date(2026, 9, 19, 10, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point. It only forwards the school key to MotherRun of MisiHelper.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Nothing in this class calls ChildRun directly, so whether and when the five course
        ' methods run is decided inside MotherRun.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each course method works only from its own local values, so no course passes data to the
    ''' next.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' pkEscola is never passed to a course method, so every school gets the same calls with
        ' the same arguments. Because the electrician course runs first, it sends the first copy
        ' of UC00031, UC00033 and UC00034.
        CriarUcsCEF_EletricistaInstalacoes()
        ' The family support course runs second, so it is the first method to send UC00434; the
        ' manicure course later sends the same code at 25 hours.
        CriarUcsCEF_AssistenteApoioFamiliaComunidade()
        ' The gardener course runs before the manicure course, so it is the first to send UC00032.
        ' It is also the only course here that does not send UC00033.
        CriarUcsCEF_OperadorJardinagem()
        CriarUcsCEF_ManicuraPedicura()
        ' The retail course runs last, so its copies of UC00031, UC00033 and UC00034 are the final
        ' calls for those codes in a run.
        CriarUcsCEF_OperadorComercio()
    End Sub

    ''' <summary>
    ''' Electrician course. pkCursoEFA is the first three characters of pkCursoCEF ("522" from
    ''' "522RA060"). Every course in both files keeps this rule, so change the two values together.
    ''' </summary>
    Private Sub CriarUcsCEF_EletricistaInstalacoes()
        ' In each call pkCursoCEF goes fourth and pkCursoEFA fifth, the reverse of their
        ' declaration order. Both are String, so the compiler would not catch them swapped in a
        ' new call.
        Dim pkCursoEFA As String = "522"
        ' The R26 codes below spell out "522RA060" as literals instead of building it from this
        ' variable. Changing pkCursoCEF therefore leaves every R26 code with the old text unless
        ' each literal is edited as well.
        Dim pkCursoCEF As String = "522RA060"
        ' nomeAreaEFCDET and nomeCurso are both String and go sixth and seventh. Like the two
        ' keys, the compiler would not catch them swapped.
        Dim nomeAreaEFCDET As String = "Eletricidade e energia"
        Dim nomeCurso As String = "Eletricista de Instalações"
        ' nivel is 2 for all five courses in this file. The tourism course in Misi_2026021
        ' passes 4.
        Dim nivel As Integer = 2

        ' Codes starting with R26 are "R26", then pkCursoCEF, then OB or OP and two digits, e.g.
        ' "R26" & "522RA060" & "OB01". Each OB number equals the call's place in the list: OB08 is
        ' the eighth call and OB20 the twentieth. Inserting or moving calls above an OB line
        ' breaks that match. Hours map to the last argument as hours × 0.09: 25 gives 2.25 and 50
        ' gives 4.5.
        CriaUFCD("R26522RA060OB01", "Implementar circuitos de corrente contínua", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC01988 takes place 2, which is why this course has no OB02 code.
        CriaUFCD("UC01988", "Analisar o funcionamento de circuitos elétricos e eletrónicos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' Here 50 hours gives 4.5 (50 × 0.09). The last argument is typed as a literal, not
        ' computed from the hours, so changing the hours of any line means editing this number
        ' too.
        CriaUFCD("R26522RA060OB03", "Implementar circuitos de corrente alternada", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB04", "Efetuar análise simples de medições de grandezas elétricas em circuitos de Baixa Tensão", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26522RA060OB05", "Esboçar esquemas de instalações elétricas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC04089 takes place 6 and UC02865 takes place 7, which puts the next R26 code at place
        ' 8.
        CriaUFCD("UC04089", "Efetuar a construção de estruturas metálicas simples", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC codes sit among the R26 codes and still take a list place, which is why OB07 is
        ' missing and OB08 comes next.
        CriaUFCD("UC02865", "Montar quadros elétricos de distribuição", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB08", "Executar instalações elétricas a cabo", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB09", "Executar instalações elétricas a tubo", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB10", "Executar instalações elétricas a calha técnica", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB11", "Instalar colunas montantes e entradas de edifícios (ramais de habitação)", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB12", "Instalar e reparar aparelhos de aquecimento", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26522RA060OB13", "Montar, interligar e ensaiar circuitos elétricos com transformadores monofásicos redutores", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OB14 sits at place 14. The two UC codes after it take places 15 and 16.
        CriaUFCD("R26522RA060OB14", "Instalar e ligar equipamentos de domótica", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC02866", "Instalar motores elétricos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC02875", "Instalar variadores de velocidade e arrancadores de motores", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OB17 sits at place 17, straight after UC02866 and UC02875.
        CriaUFCD("R26522RA060OB17", "Instalar sistemas de proteção contra descargas atmosféricas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC01799 and UC04676 take places 18 and 19, so the last OB code is OB20 at place 20.
        CriaUFCD("UC01799", "Instalar sistema fotovoltaico para autoconsumo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04676", "Instalar infraestruturas de carregamento de VE", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26522RA060OB20", "Efetuar a manutenção básica e diagnóstico de avarias simples em circuitos e equipamentos monofásicos e trifásicos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC00676 and UC03077 take places 21 and 22 after the last OB code, so no OB number above
        ' 20 appears in this course.
        CriaUFCD("UC00676", "Implementar as normas de segurança e saúde no trabalho no setor da eletricidade e eletrónica", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03077", "Executar desenho técnico de esquemas elétricos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OP codes do not share the OB numbering. OP02 and OP03 follow the OB block here.
        CriaUFCD("R26522RA060OP02", "Instalar equipamento de áudio em recintos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' OP02 sits at place 23 and OP03 at place 24. In this course, each OP number is 21 less
        ' than its place.
        CriaUFCD("R26522RA060OP03", "Instalar antenas de receção de TV terrestre e satélite", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' From here to the end of the method every code is a UC code: fifteen calls filling places
        ' 25 to 39.
        CriaUFCD("UC02817", "Instalar e interligar redes", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC02940", "Executar a instalação e programação de automatismos com autómatos programáveis", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC01788", "Instalar equipamentos de contagem inteligente e interligar redes de energia", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03088", "Instalar sistemas de conversão de corrente elétrica", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00031, UC00033 and UC00034 also appear in the other courses with the same names and
        ' hours. An edit to one copy should reach every course that lists the code, or the same
        ' code will be sent with different values.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00034 is the one code that all five course methods send. Each copy has the same name,
        ' 50 hours and 4.5.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00371", "Atender e assistir o cliente e gerir reclamações", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00639", "Orçamentar intervenções técnicas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04680", "Implementar normas, regulamentos e ensaios em ITED", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04681", "Efetuar uma instalação em fibra ótica numa ITED", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC04682 and UC04685 are the only 50-hour units in the closing run of ITED and ITUR
        ' codes. Each still follows hours × 0.09, giving 4.5.
        CriaUFCD("UC04682", "Efetuar uma ITED", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04683", "Implementar normas, regulamentos e ensaios em ITUR", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04684", "Efetuar uma ITUR", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' This is place 39, the last call. A unit appended after it takes place 40 and shifts no
        ' OB number; inserting one above an R26 line does shift them.
        CriaUFCD("UC04685", "Elaborar o projeto técnico de uma ITED", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
    End Sub

    ''' <summary>
    ''' Family support course. The keys follow the same rule, "762" from "762RA190".
    ''' </summary>
    Private Sub CriarUcsCEF_AssistenteApoioFamiliaComunidade()
        ' The keys are passed in the same positions as in the electrician course: pkCursoCEF
        ' fourth and pkCursoEFA fifth.
        Dim pkCursoEFA As String = "762"
        ' "762RA190" is repeated as text inside every R26 code in this method. Editing this value
        ' alone would leave those codes with the old key text.
        Dim pkCursoCEF As String = "762RA190"
        Dim nomeAreaEFCDET As String = "Trabalho Social e Orientação"
        Dim nomeCurso As String = "Assistente de Apoio à Família e à Comunidade"
        Dim nivel As Integer = 2

        ' Here too, OB numbers match list position. UC04687 is first, R26762RA190OB02 second, and
        ' R26762RA190OB11 eleventh.
        CriaUFCD("UC04687", "Identificar e articular respostas sociais no apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OB02 is the first R26 code at place 2, and its 50 hours give 4.5.
        CriaUFCD("R26762RA190OB02", "Prestar cuidados básicos de higiene e apresentação pessoal no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26762RA190OB03", "Prestar cuidados humanos básicos de alimentação e hidratação no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26762RA190OB04", "Monitorizar o estado de saúde da pessoa no apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26762RA190OB05", "Aplicar técnicas de posicionamento, mobilização, transferência e transporte de pessoas no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26762RA190OB06", "Executar práticas de cuidados pessoais em contexto hospitalar e institucional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26762RA190OB07", "Prestar serviços de limpeza e cuidado da roupa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' OB08 sits at place 8. The two UC codes after it take places 9 and 10.
        CriaUFCD("R26762RA190OB08", "Prestar cuidados de higiene e limpeza de espaços", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC04697 and UC04698 fill places 9 and 10, so the next R26 code is OB11.
        CriaUFCD("UC04697", "Prevenir e controlar infeções na higienização de roupas, espaços, materiais e equipamentos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04698", "Separar e encaminhar resíduos no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26762RA190OB11", "Prestar apoio domiciliário", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC04701 takes place 12, the first place after the last OB code of this course.
        CriaUFCD("UC04701", "Prevenir a negligência, abusos e/ou maus-tratos no apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04696", "Implementar as normas de segurança e saúde nos serviços de apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04699", "Atuar em situações de emergência nos serviços de apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04700", "Atuar em situações de segurança de pessoas e bens nos serviços de apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC04705 is one of the 50-hour units in the block of UC codes at places 12 to 17. Like
        ' the rest, it uses 4.5.
        CriaUFCD("UC04705", "Adotar práticas de gestão da qualidade no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04704", "Promover a utilização das Tecnologias de Informação e Comunicação disponíveis para o apoio à família e à comunidade", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' Here the list place is 18 but the number is 01, so OP numbering does not follow list
        ' place in this course.
        CriaUFCD("R26762RA190OP01", "Apoiar na animação e lazer no apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04702", "Apoiar a pessoa e/ou família nos diferentes ciclos de vida e em situações de crise", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC05007 takes place 20 with 50 hours, giving 4.5.
        CriaUFCD("UC05007", "Reconhecer processos de envelhecimento", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04689", "Apoiar pessoas com deficiência e incapacidades em contexto familiar e comunitário", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04155", "Promover os direitos e deveres fundamentais dos cidadãos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04710", "Apoiar a inclusão social e comunitária da pessoa idosa", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04709", "Apoiar a inclusão social e comunitária da pessoa com deficiência ou incapacidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC03488 takes place 25. UC00033 follows at 26.
        CriaUFCD("UC03488", "Identificar as estruturas anatómicas no corpo humano", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00033 and UC00034 keep the same name and 50 hours as in the other courses.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC04707 takes place 27, between UC00033 and UC00379.
        CriaUFCD("UC04707", "Interagir em língua estrangeira no contexto de apoio à família e à comunidade", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00379 also appears in the tourism course of Misi_2026021 with the same name and hours.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00034 takes place 29, three places after UC00033. Shared UC codes carry no place
        ' number, so they can sit anywhere in a course without breaking the OB match.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04176", "Desenvolver atividades de animação através da expressão plástica", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC04176 and UC04177 take places 30 and 31, both at 50 hours and 4.5.
        CriaUFCD("UC04177", "Desenvolver atividades de animação através da expressão musical, corporal e dramática", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00434 is shared with the manicure course at 25 hours.
        CriaUFCD("UC00434", "Implementar medidas de segurança e proteção de dados em ambientes digitais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
    End Sub

    ''' <summary>
    ''' Gardener course, "622" from "622RA161". OB01 to OB12 take places 1 to 12, with UC04185 at
    ''' place 2.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorJardinagem()
        ' The keys again go fourth and fifth in each call, with pkCursoCEF before pkCursoEFA.
        Dim pkCursoEFA As String = "622"
        ' "622RA161" is typed inside each R26 code below, not read from this variable.
        Dim pkCursoCEF As String = "622RA161"
        Dim nomeAreaEFCDET As String = "Floricultura e Jardinagem"
        Dim nomeCurso As String = "Operador/a de Jardinagem"
        Dim nivel As Integer = 2

        ' OB01 is the first call. Inserting any call before it would move all twelve OB codes off
        ' their places.
        CriaUFCD("R26622RA161OB01", "Executar projetos de instalação de jardins e espaços verdes", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC04185 takes place 2, so this course has no OB02 code.
        CriaUFCD("UC04185", "Operar máquinas e equipamentos de jardinagem e agrícolas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB03", "Efetuar a limpeza e manutenção dos equipamentos e instalações de jardinagem", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB04", "Preparar o solo para a instalação de espécies vegetais", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB05", "Executar operações de instalação de espécies vegetais", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB06", "Efetuar a condução de culturas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB07", "Instalar e operar sistemas de rega e de drenagem em jardins e espaços verdes", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB08", "Efetuar a instalação de espécies ornamentais", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB09", "Efetuar a instalação e manutenção de relvados", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB10", "Instalar viveiros", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26622RA161OB11", "Efetuar a manutenção de jardins e espaços verdes", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' OB12 is the last OB code, at place 12. UC01562, UC04198 and UC04197 then take places 13
        ' to 15.
        CriaUFCD("R26622RA161OB12", "Executar operações de poda, enxertia e de condução", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC01562", "Implementar processos e métodos de proteção fitossanitária das culturas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04198", "Implementar as normas de segurança e saúde no trabalho em jardinagem", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04197", "Executar pequenas construções em jardins e espaços verdes", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' OP numbers here (OP02, OP14) are independent of the OB block, as in the electrician
        ' course.
        CriaUFCD("R26622RA161OP02", "Executar operações de instalação e manutenção da flora arbustiva e herbácea", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC05284 takes place 17, right after OP02 at place 16.
        CriaUFCD("UC05284", "Executar operações de correção e fertilização do solo", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC05283", "Implementar os processos e métodos de sementeira e plantação", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04207", "Distribuir e comercializar produtos fitofarmacêuticos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04208", "Aplicar produtos fitofarmacêuticos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04209", "Efetuar a venda responsável de produtos fitofarmacêuticos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04210", "Aplicar produtos fitofarmacêuticos com equipamentos de pulverização manual", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC04196", "Implementar o plano de gestão de pragas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC03467 takes place 24 with 50 hours, giving 4.5.
        CriaUFCD("UC03467", "Conduzir e operar o trator em segurança (COTS)", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC05279", "Aplicar as regras do código da estrada", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC05280", "Conduzir o trator com reboque e máquinas agrícolas", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC04211", "Atuar em situações de emergência nas atividades de jardinagem", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OP14 sits at place 28 and OP02 at place 16. Both are 14 less than their place, so in
        ' this course each OP number is its place minus 14.
        CriaUFCD("R26622RA161OP14", "Interagir em inglês na atividade de jardinagem", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00034, UC00031 and UC00032 match the copies in the other courses, including 50 hours
        ' each.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00031 takes place 30. The copy sent earlier by the electrician course has the same
        ' name and hours.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' This is place 31, the last call. UC00032 reappears later in the manicure course with the
        ' same name, 50 hours and 4.5.
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
    End Sub


    ''' <summary>
    ''' Manicure course, "815" from "815RA192". Every R26 code's OB number again equals its list
    ''' place, from OB02 at place 2 to OB18 at place 18.
    ''' </summary>
    Private Sub CriarUcsCEF_ManicuraPedicura()
        ' pkCursoEFA is "815", the first three characters of pkCursoCEF, as in the other courses.
        Dim pkCursoEFA As String = "815"
        ' "815RA192" appears as text inside every R26 code of this method, so the literals and
        ' this value must change together.
        Dim pkCursoCEF As String = "815RA192"
        Dim nomeAreaEFCDET As String = "Cuidados de Beleza"
        Dim nomeCurso As String = "Manicura-Pedicura"
        Dim nivel As Integer = 2

        ' UC00411 takes place 1, so the first R26 code is OB02.
        CriaUFCD("UC00411", "Receber e atender clientes nos serviços pessoais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB02", "Prestar informação sobre serviços e produtos de manicura-pedicura", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03698", "Implementar normas de segurança e saúde no trabalho no serviço de estética e bem-estar", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC03698 and UC00420 take places 3 and 4, so the next R26 code is OB05.
        CriaUFCD("UC00420", "Implementar procedimentos de higienização e desinfeção de espaços, equipamentos e utensílios nos serviços pessoais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB05", "Organizar cosméticos de manicura, pedicura e epilação", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB06", "Organizar materiais e utensílios de manicura, pedicura e epilação", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC03700 takes place 7 with 50 hours and 4.5, which puts OB08 at place 8.
        CriaUFCD("UC03700", "Efetuar o diagnóstico da pele, unhas e pelos no serviço de estética e bem-estar", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26815RA192OB08", "Utilizar eletrologias nos serviços de manicura, pedicura e epilação", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB09", "Efetuar a manicura", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26815RA192OB10", "Efetuar a pedicura", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03725", "Executar embelezamento de unhas com verniz de gel, gel e acrílico", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC03725 and UC03726 take places 11 and 12, so the next R26 code is OB13.
        CriaUFCD("UC03726", "Executar técnicas de decoração das unhas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB13", "Efetuar cuidados cosméticos de envolvimentos nas mãos e pés", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03705", "Executar a epilação", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC03705 and UC03724 take places 14 and 15 before OB16.
        CriaUFCD("UC03724", "Efetuar o design de sobrancelhas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB16", "Executar a epilação com fio", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26815RA192OB17", "Executar massagens nas mãos, braços, pernas e pés", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OB18 is the last OB code, at place 18. Places 19 to 29 hold only UC codes.
        CriaUFCD("R26815RA192OB18", "Interagir em inglês no serviço de manicura-pedicura", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00427", "Efetuar vendas e faturação", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00433 is shared with the tourism course at 25 hours.
        CriaUFCD("UC00433", "Gerir e tratar reclamações", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC03722 takes place 21.
        CriaUFCD("UC03722", "Atuar em situações de emergência no serviço de estética e bem-estar", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00032 takes place 24. By the time this line runs, the gardener course has already sent
        ' the same code with the same values.
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC03730", "Atuar em situações de segurança de pessoas e bens no serviço de estética e bem-estar", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("UC03731", "Utilizar as tecnologias de comunicação e informação no serviço de estética e bem-estar", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00434 matches the family support course copy.
        CriaUFCD("UC00434", "Implementar medidas de segurança e proteção de dados em ambientes digitais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC03733 takes place 28 with 50 hours and 4.5.
        CriaUFCD("UC03733", "Adotar práticas de gestão da qualidade no serviço de estética e bem-estar", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' This is place 30, the last call. OP08 is the only OP code in this course, and its number
        ' is not its place.
        CriaUFCD("R26815RA192OP08", "Interagir em língua estrangeira no serviço de manicura-pedicura", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
    End Sub


    ''' <summary>
    ''' Retail course, "341" from "341RA900". OB numbers run from OB03 at place 3 to OB18 at place
    ''' 18, with UC codes filling the gaps.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorComercio()
        ' The keys keep the same rule and argument positions: "341" from "341RA900", with
        ' pkCursoCEF fourth.
        Dim pkCursoEFA As String = "341"
        ' "341RA900" is written out inside each R26 code below, so changing this value alone does
        ' not change those codes.
        Dim pkCursoCEF As String = "341RA900"
        Dim nomeAreaEFCDET As String = "Comércio"
        Dim nomeCurso As String = "Operador/a de Comércio"
        Dim nivel As Integer = 2

        ' UC01155 and UC00033 take places 1 and 2, so the first R26 code is OB03.
        CriaUFCD("UC01155", "Prestar informação sobre o setor do comércio e serviços", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC00033 here has the same name, 50 hours and 4.5 as the electrician, family support and
        ' manicure copies.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OB03", "Organizar o espaço comercial e os produtos", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB04", "Receber e conferir mercadorias na loja/armazém", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OB05", "Efetuar a arrumação das mercadorias no armazém", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB06", "Realizar o inventário e prevenir quebras", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00795", "Implementar as normas de segurança e saúde no trabalho no setor do comércio e serviços", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC00795 and UC02700 take places 7 and 8, so the next R26 code is OB09.
        CriaUFCD("UC02700", "Aplicar as normas de higiene e segurança alimentar", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB09", "Expor e repor produtos no ponto de venda", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB10", "Apoiar na aplicação de técnicas de merchandising", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB11", "Implementar técnicas e ações promocionais", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OB12", "Acolher e atender o cliente", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' OB13 sits at place 13, just before UC00035.
        CriaUFCD("R26341RA900OB13", "Aplicar estratégias de fidelização de clientes", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC00035 takes place 14, so the next R26 code is OB15.
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB15", "Efetuar o fecho da venda e o processamento da documentação comercial", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        CriaUFCD("R26341RA900OB16", "Apoiar no serviço pós-venda e no tratamento de reclamações", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC00034 takes place 17, so OB18 lands at place 18.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OB18", "Utilizar as novas tecnologias na atividade comercial", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' UC01154, UC02696 and UC00279 take places 19 to 21, after the last OB code.
        CriaUFCD("UC01154", "Interagir em inglês no setor do comércio e serviços", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC02696", "Interagir em língua estrangeira no setor do comércio e serviços", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("UC00279", "Gerir os canais de comunicação digital", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OP numbering starts after the OB block and skips the UC codes placed among the OP lines.
        CriaUFCD("R26341RA900OP03", "Acolher e atender o cliente através de meios interativos e/ou digitais", 25, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 2.25)
        ' OP04 sits at place 23 and OP05 at place 24. Each OP number is 19 less than its place, as
        ' with OP03 at place 22.
        CriaUFCD("R26341RA900OP04", "Apoiar nas operações de receção e/ou expedição de mercadorias", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OP05", "Executar as operações administrativas da receção e expedição de mercadorias", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC00031 matches the copies in the other courses.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' UC02701 takes place 26, after UC00031 at 25. This puts OP08 at place 27 and OP09 at 28,
        ' keeping the place-minus-19 gap.
        CriaUFCD("UC02701", "Utilizar sistemas de gestão de stocks", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OP08", "Analisar o comportamento do consumidor, do mercado e principais tendências", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        CriaUFCD("R26341RA900OP09", "Aplicar técnicas de merchandising e de vitrinismo", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)
        ' This is place 29, the last call of the run. A unit appended after it shifts no OB or OP
        ' number.
        CriaUFCD("UC02697", "Organizar e participar em feiras e eventos", 50, pkCursoCEF, pkCursoEFA, nomeAreaEFCDET, nomeCurso, nivel, True, 4.5)

    End Sub


End Class
End Namespace
