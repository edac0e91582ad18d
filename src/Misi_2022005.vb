Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Registers modules of course 481040 in area 481 at level 4. Step 2023.003 later adds more modules
''' to this same course, using the same area and course text.
''' </summary>
Friend Class Misi_2022005
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd tells the update runner which database this step targets. It returns BdItem.Escola, as
    ''' the Bd property of each of the six steps in these files does.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    ''' <summary>
    ''' The version text is the class name's digits split after the fourth, with a dot between them.
    ''' For example, Misi_2022005 gives "2022.005".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2022.005"
    End Function

    ''' <summary>
    ''' The six-argument Date constructor gives a value with DateTimeKind.Unspecified and no
    ''' fraction of a second, so this value carries no time zone.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 9, 23, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run is the IUpdateBD entry point. It adds no logic of its own and passes the school key
    ''' unchanged to the inherited MotherRun. The module rows for this step are written in ChildRun
    ''' below.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' There are 30 rows, 18 of 50 hours and 12 of 25, giving 1200 hours in total.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Codes are passed as strings, so leading zeros such as "0769" are kept. As numbers they
        ' would become 769.
        CriaUFCD("0769", "Arquitetura interna do computador", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' In every call of this step, the last five arguments stay the same: course "481040", area
        ' "481", the area text, the course text and level 4. Only the code, title and hours
        ' change. The course code starts with the area code, as it does in the other steps that
        ' name a course.
        CriaUFCD("0770", "Dispositivos e periféricos", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0771", "Conexões de rede", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0797", "Sistemas operativos - tipologias", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0798", "Utilitários", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0799", "Sistemas de rede local", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0800", "Serviços adicionais de rede", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0801", "Administração de redes locais", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0802", "Processamento computacional", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' Code 7846 sits between 0802 and 0804, so the calls are not sorted by code. They run top
        ' to bottom in the order listed.
        CriaUFCD("7846", "Informática - noções básicas", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0804", "Algoritmos", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0805", "Estruturas de dados", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0806", "Princípios metodológicos de programação", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0809", "Programação em C/C++ - fundamentos", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0810", "Programação em C/C++ - avançada", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0811", "Análise de sistemas", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' 10788 has five digits where most codes above have four, so code text does not have a
        ' fixed width.
        CriaUFCD("10788", "Fundamentos da linguagem SQL", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("3933", "Administração de bases de dados para programadores", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0816", "Programação de sistemas distribuídos - JAVA", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10791", "Desenvolvimento de aplicações web em JAVA", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("3935", "Programação em C#", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0807", "Programação COBOL - fundamentos", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0808", "Programação COBOL - ficheiros e interatividade", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0814", "Programação em linguagem SQL avançada", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("0815", "Metodologias de programação em sistemas distribuídos", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("3934", "Programação em Visual Basic NET", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' Codes 7852 to 7855 also appear in step 2022.003, where they carry the cook course and
        ' level 2. Here they carry course 481040 and level 4.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' In the entrepreneurship block, 7852 and 7854 are 25 hours each and 7853 and 7855 are 50
        ' each. That gives 25 + 50 + 25 + 50 = 150 of this step's hours.
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
    End Sub

End Class
End Namespace
