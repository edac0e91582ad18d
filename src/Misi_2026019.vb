Imports InovarMais.Core
Namespace LorroTix
''' <summary>
''' Adds the unit list of the level 4 software development EFA course. Many codes here also appear
''' under the level 2 courses of Misi_2026013 with the same title and hours, for example UC01989,
''' UC02817, UC00033 and UC00664.
''' </summary>
Class Misi_2026019
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Misi_2026013 returns this same BdItem.Misi member, so both steps in this document
            ' target one database item.
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    ''' <summary>
    ''' The string mirrors the digits of the class name, with a dot after the first four:
    ''' Misi_2026019 gives "2026.019".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.019"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Built with the six-argument Date constructor on each read, so the value carries
            ' DateTimeKind.Unspecified. The leading zeros in 09 and 00 are plain decimal literals
            ' in Visual Basic.
            Return New Date(2026, 09, 16, 11, 00, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run only forwards pkEscola, unchanged, to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' No CriaCampo call is made here. The Uc and PontosDeCredito columns on Cursos_UFCD are
    ''' created by the ChildRun of Misi_2026013.
    ''' </summary>
    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        ' The whole step is a single course, so all of its work is in one method.
        CriaCursoEFA_TecnicoDesenvolvimentoSoftware()
    End Sub

    ''' <summary>
    ''' All units share one area, course and level. The blank lines only group the list visually and
    ''' change nothing about what is created.
    ''' </summary>
    Private Sub CriaCursoEFA_TecnicoDesenvolvimentoSoftware()

        ' Curso de Nível 4 - Técnico/a de Desenvolvimento de Software
        Dim codigoAreaEFA As String = "481RA116"
        ' The ED code must match the first three characters of the EFA code: 481 from 481RA116.
        Dim codigoAreaED As String = "481"
        ' The ED code 481 and this area string are the same as in the level 2 IT course. The two
        ' courses are told apart by EFA code, 481RA116 against 481RA115, by course name and by
        ' level.
        Dim areaEducacaoFormacao As String = "Ciências Informáticas"
        Dim curso As String = "Técnico/a de Desenvolvimento de Software"
        ' Level 4 is the only value of nivel in this file. All five courses in Misi_2026013 pass
        ' 2.
        Dim nivel As Integer = 4
        ' Hours are always 25 or 50, and credits follow at 0.09 per hour: 50 gives 4.5 and 25
        ' gives 2.25. Change both values together when editing a row.
        CriaUFCD("UC01989", "Montar, instalar e manter equipamentos informáticos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC02829 is this course's own operating system unit. It is distinct from UC02815 in the
        ' IT course and UC00634 in the electronics course.
        CriaUFCD("UC02829", "Instalar, configurar e parametrizar sistemas operativos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC01990", "Instalar, configurar e atualizar software complementar aos sistemas operativos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02817", "Instalar e interligar redes", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00241", "Configurar protocolos e serviços de rede", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00613", "Gerir políticas de segurança em sistemas informáticos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

        CriaUFCD("UC00602", "Modelar bases de dados relacionais", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02830", "Desenvolver uma base de dados com linguagem SQL", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02831", "Desenvolver uma interface para a base de dados com uma linguagem de programação", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02832", "Planear, instalar e configurar um sistema de gestão de conteúdos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

        ' Unlike the level 2 lists, these rows are grouped by topic rather than sorted by code.
        ' Search the whole method before adding a code; as written, each of the 41 codes appears
        ' exactly once.
        CriaUFCD("UC00245", "Desenvolver algoritmos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00606", "Desenvolver programas em linguagem estruturada", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00607", "Desenvolver programas complexos em linguagem de programação estruturada", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00608", "Desenvolver programas em linguagem orientada a objetos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02833", "Conceber aplicações para a web na vertente frontend", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02834", "Desenvolver programação para a web", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02835", "Desenvolver aplicações para dispositivos móveis", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02836", "Programar parâmetros de segurança no desenvolvimento de software", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02837", "Desenvolver projetos de programação", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC02823 and UC00616 are also passed by the level 2 IT course, with the same titles and
        ' 25 hours.
        CriaUFCD("UC02823", "Produzir relatórios e documentos técnicos", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00616", "Implementar as normas de segurança e saúde no trabalho no setor de Informática", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

        ' UC00033 and UC00034 keep 50 hours here, the same as in the level 2 courses.
        CriaUFCD("UC00033", "Comunicar e interagir em contexto profissional", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00599", "Interagir em inglês nas atividades do setor da informática", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

        CriaUFCD("UC00627", "Instalar e configurar servidores Web", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC00664 is passed by three courses across the two steps: IT, electronics and this one,
        ' always at 25 hours.
        CriaUFCD("UC00664", "Criar bases de dados NoSQL", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02838", "Desenvolver aplicações com plataformas low code", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00669", "Conceber programas em linguagem C/C++", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC02839", "Conceber programas complexos em linguagem C/C++", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00618", "Criar aplicações em linguagem de programação Python", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00619", "Desenvolver aplicações em linguagem JAVA", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00620", "Desenvolver aplicações em C#", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        CriaUFCD("UC00621", "Criar aplicações em React", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02840", "Criar aplicações em COBOL", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00622", "Criar aplicações em HTML5", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC02841", "Programar videojogos", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)
        ' UC02842 and UC00623 are separate from the IT course's no-code units UC02824 and UC02825,
        ' even though the titles are close.
        CriaUFCD("UC02842", "Programar artefactos tangíveis", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00623", "Programar com sistemas de Inteligência Artificial", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC00643", "Programar com sistemas baseados na Internet das Coisas (IoT)", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        ' UC00617 closes the language and platform group. All units from UC00627 down to here
        ' share the same course arguments as the rest of the method.
        CriaUFCD("UC00617", "Utilizar serviços Git e GitHub", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

        ' Listed apart from the rest, but created with the same course arguments, 25 hours and
        ' 2.25 credits.
        CriaUFCD("UC02140", "Editar imagens bitmap", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)

    End Sub

End Class
End Namespace
