Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Update step for the Principal database that registers the 38 units of one accounting course.
''' </summary>
Class Misi_2026010
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The getter returns the shared BdItem.Principal member on every read, and that value does not
    ''' depend on which school is passed to Run.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Principal
        End Get
    End Property

    ''' <summary>
    ''' Version is the only member here that overrides a value in MisiHelper. Its digits are the
    ''' class name's digits with a dot after the first four.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.010"
    End Function

    ''' <summary>
    ''' The auto-property is initialised once for each instance from a constant. Because New Date is
    ''' built from components, its Kind is Unspecified and it carries no time zone.
    ''' </summary>
    Public ReadOnly Property CreatedOn As New Date(2026, 7, 9, 14, 22, 0) Implements IUpdateBD.CreatedOn

    ''' <summary>
    ''' The body is empty, but VB still calls MisiHelper's parameterless constructor implicitly
    ''' before this returns.
    ''' </summary>
    Sub new()
    End Sub

    ''' <summary>
    ''' This is the interface entry point. It adds no logic of its own.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The school key is forwarded unchanged to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The course fields are declared once and reused by every call below, so changing one of them
    ''' changes it for the whole list.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Int32)
        ' This is the first value every CriaUFCD call below receives, so it ties all 38 units to
        ' the same course code.
        Dim sCod306 = "344RA112"
        ' This value is the same three characters that open sCod306.
        Dim sEQF4 = "344"
        Dim tema = "Contabilidade e Fiscalidade"
        ' The string contains "é" and a slash. The source file's encoding must keep the accented
        ' letter, or the name passed to every call changes.
        Dim nome = "Técnico/a de Contabilidade"
        ' Type 4, the same value passed by every CriaUFCD call in this folder.
        Dim tipo = 4

        ' 38 units: 21 at 45 hours and 17 at 25, 1370 hours together.
        CriaUFCD("UC00297", "Implementar a política de comunicação institucional", 45, sCod306, sEQF4, tema, nome, tipo)
        ' The calls run strictly in order. Nothing here catches exceptions, so if any CriaUFCD
        ' throws, every unit after it in the list is never passed.
        CriaUFCD("UC02766", "Aplicar os princípios dos impostos", 25, sCod306, sEQF4, tema, nome, tipo)
        ' These four titles contain an en dash, not a hyphen. Retyping one with a hyphen changes
        ' the title string passed.
        CriaUFCD("UC02767", "Executar operações e obrigações fiscais – IVA", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02768", "Executar operações e obrigações fiscais – IRS", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02769", "Executar operações e obrigações fiscais – IRC", 45, sCod306, sEQF4, tema, nome, tipo)
        ' Unlike the three en-dash titles above it, this one passes 25 hours, not 45.
        CriaUFCD("UC02770", "Executar operações e obrigações fiscais – património e imposto de selo", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02771", "Executar operações comerciais", 45, sCod306, sEQF4, tema, nome, tipo)
        ' The code here breaks the UC027xx run around it. The list order follows the course, not
        ' the code numbers, so sorting the lines changes the order in which calls are made.
        CriaUFCD("UC01731", "Implementar os procedimentos da cadeia de abastecimento", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00298", "Executar operações financeiras", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00301", "Executar lançamentos contabilísticos", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02410", "Executar obrigações declarativas do sistema social", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02772", "Executar lançamentos de regularização de contas", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02773", "Executar operações de apuramento de resultados", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02774", "Executar operações de apuramento de custos de produção", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00305", "Executar operações de análise económica e financeira", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02775", "Produzir documentos em folha de cálculo", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02407", "Executar o processamento dos vencimentos", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00309", "Preparar e participar em auditorias financeiras e fiscais", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00319", "Executar e gerir orçamentos", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02776", "Executar operações de normalização contabilística", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02777", "Executar operações de controlo de tesouraria", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02778", "Preparar a execução de serviços e operações bancárias", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02779", "Executar operações de contratação pública", 25, sCod306, sEQF4, tema, nome, tipo)
        ' This unit and UC00322 further down both cover language interaction, and both pass 45
        ' hours.
        CriaUFCD("UC00295", "Interagir em inglês no setor dos serviços às empresas", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02780", "Gerir a aquisição de equipamentos e serviços", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00705", "Desenvolver competências pessoais para a empregabilidade e empreendedorismo", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00647", "Implementar o regime de proteção de dados pessoais (RGPD)", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00313", "Implementar as normas de segurança e saúde no trabalho no setor dos serviços às empresas", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00317", "Aplicar metodologias de avaliação e controlo de riscos associados ao teletrabalho", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC02781", "Efetuar o controlo de gestão", 45, sCod306, sEQF4, tema, nome, tipo)
        ' Through this call, 31 units totalling 1095 hours have been passed: 16 at 45 (720) plus
        ' 15 at 25 (375). The seven calls below add the remaining 275.
        CriaUFCD("UC01998", "Gerir o atendimento ao público nos serviços de gestão e administração", 25, sCod306, sEQF4, tema, nome, tipo)
        ' UC00032, UC00033 and UC00034 are passed again here with 45 hours. Step 2026002 passed 50
        ' for UC00032 and UC00034, and step 2026008 passed 50 for UC00033.
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 45, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 45, sCod306, sEQF4, tema, nome, tipo)
        ' This call and the next are the only 25-hour units among the final seven, which together
        ' give 5 × 45 + 2 × 25 = 275.
        CriaUFCD("UC00320", "Gerir reclamações e conflitos com clientes e fornecedores", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00312", "Adotar práticas de sustentabilidade no setor dos serviços às empresas", 25, sCod306, sEQF4, tema, nome, tipo)
        CriaUFCD("UC00322", "Interagir em língua estrangeira no setor dos serviços às empresas", 45, sCod306, sEQF4, tema, nome, tipo)
        ' This is the last call. Appending a unit means adding a line like these with the same
        ' shared variables, so it inherits the same course fields.
        CriaUFCD("UC00311", "Adotar práticas de gestão da qualidade no setor dos serviços às empresas", 45, sCod306, sEQF4, tema, nome, tipo)
    End Sub

End Class
End Namespace
