' Registers one vocational course's curriculum units by calling CriaUFCD once per unit, 37 calls
' in all, from a fixed list held in code. The IUpdateBD members supply the target Bd, a version
' string and a creation timestamp, and Run hands control to MotherRun from MisiHelper. ChildRun is
' the override that starts the unit registration. Every call shares the same course code, area
' code, area description, course name, level and True flag, so only the unit code, title, hours
' and final number vary.
Namespace LorroTix

Class Misi_2026016
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns the shared BdItem.Default value rather than an item specific to this update.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Default
        End Get
    End Property

    ''' <summary>
    ''' The string mirrors the digits in the class name, 2026016 read as 2026.016, so renaming one
    ''' without the other leaves them out of step.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.016"
    End Function

    ''' <summary>
    ''' A new Date is built from constant parts on each read, so the value is the same every time
    ''' and does not depend on when the update runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 8, 24, 17, 26, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run does no work of its own; whatever ordering MotherRun applies before or after ChildRun is
    ''' decided in MisiHelper.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is received but not passed on, so the units created here are the same whatever
    ''' school key is given.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriarUcsCEF_OperadorArtesProducaoGraficas()
    End Sub

    ''' <summary>
    ''' The calls run one after another with no checks between them, so any error from CriaUFCD
    ''' stops the rest of the list from being registered.
    ''' </summary>
    Private Sub CriarUcsCEF_OperadorArtesProducaoGraficas()

        ' These five locals are passed unchanged to every call below; changing one here changes it
        ' for all 37 units at once.
        Dim uftCod As String = "213"
        Dim currCode As String = "213RA186"
        Dim areaF3Desc As String = "Audiovisuais e Produção dos Media"
        Dim roteiroNm As String = "Operador/a de Artes e Produções Gráficas"
        Dim nivel As Integer = 2

        ' The last argument is always the hours times 0.09, so 50 hours gives 4.5 and 25 hours
        ' gives 2.25; keep that ratio when adding or editing a unit.
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)

        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)

        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)


        ' From here most units take 25 hours and 2.25; only the entries at UC00031 to UC00034,
        ' UC04873 and UC05414 take 50 and 4.5, giving 6 × 50 + 31 × 25 = 1075 hours in total.
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC00212", "Analisar a evolução das artes gráficas", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC00862", "Executar operações de edição eletrónica em ambiente de rede", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02137", "Elaborar desenhos de observação da forma e do espaço", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02140", "Editar imagens bitmap", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02262", "Desenhar e editar gráficos vetoriais", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02268", "Editar layout de páginas para publicações digitais e desktop", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02271", "Planear e executar os processos de arte-final e preflight", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02272", "Paginar publicações", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02278", "Conceber projetos gráficos para embalagens", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02292", "Conceber projetos gráficos de imagens bitmap", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC02295", "Criar embalagens", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04855", "Executar a revisão de projetos gráficos", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04857", "Utilizar suportes e tintas para impressão", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04858", "Monitorizar processos de impressão nos projetos gráficos", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04865", "Implementar as normas de segurança e saúde no trabalho na área das artes e produções gráficas", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04867", "Operar máquinas de impressão offset", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04868", "Operar máquinas de impressão digital de pequeno e grande formato", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04869", "Efetuar impressão serigráfica", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04870", "Efetuar impressão em 3D", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04871", "Executar a impressão em flexografia", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC04872", "Executar a impressão em rotogravura", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        ' This is one of the 50-hour entries even though the units around it take 25 hours.
        CriaUFCD("UC04873", "Interagir em inglês na área das artes e produções gráficas", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)


        CriaUFCD("UC05406", "Executar a edição de texto em peças gráficas", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05407", "Operar máquinas de impressão digital de pequeno formato", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05408", "Operar máquinas de impressão digital de grande formato", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05409", "Conceber um projeto de impressão", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05410", "Executar acabamentos manuais em projetos gráficos", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05411", "Executar corte de peças gráficas", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05412", "Executar encadernação de publicações", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        CriaUFCD("UC05413", "Executar acabamentos decorativos em projetos gráficos", 25, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 2.25)

        ' The last entry is also 50 hours and 4.5, and ends the list, whose unit codes run in
        ' ascending order throughout.
        CriaUFCD("UC05414", "Conceber e executar um projeto de acabamentos", 50, currCode, uftCod, areaF3Desc, roteiroNm, nivel, True, 4.5)

    End Sub


End Class
End Namespace
