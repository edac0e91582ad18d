Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Adds 24 training units for one course. Codes run from 0769 to 0793, and 0777 is not among
    ''' them.
    ''' </summary>
    Friend Class Misi_2016015
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 3, 1, 18, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' pkEscola is not read, and all 24 calls pass literals only. The last argument is 4 here,
        ''' where the CriaUFCD calls in 2016.011 and 2016.016 pass 2, so that value cannot be copied
        ''' across from those files.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Codes are passed as strings so the leading zero survives: "0769" stays four
            ' characters, where the integer 769 would not. The fifth argument, "481", is the first
            ' three characters of the fourth, "481039". The last five arguments repeat on every
            ' row, so any change to them must be made on all 24 lines.
            CriaUFCD("0769", "Arquitetura interna do computador", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' The third argument is 25 on the first five rows (0769 to 0773) and on 0776, 0779,
            ' 0792 and 0793, and 50 on the other 15. That gives 9 × 25 + 15 × 50 = 225 + 750 = 975
            ' over the batch.
            CriaUFCD("0770", "Dispositivos e periféricos", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0771", "Conexões de rede", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' The mark between words in these names is a different character from the plain hyphen
            ' in "Técnico/a de Informática - Sistemas". Retyping it changes the stored text.
            CriaUFCD("0772", "Sistemas operativos ­ instalação e configuração", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0773", "Rede local ­ instalação", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0774", "Rede local ­ instalação de software base", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0775", "Rede local ­ administração", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0776", "Sistema de informação da empresa", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' 0778 follows 0776 directly because 0777 is absent. The rows keep ascending code
            ' order, and because every code has the fixed four-character width, "0778" also sorts
            ' after "0776" as text.
            CriaUFCD("0778", "Folha de cálculo", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0779", "Utilitário de apresentação gráfica", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' From 0780 to 0791 every row passes 50, twelve in a row. Only the last two, 0792 and
            ' 0793, drop back to 25.
            CriaUFCD("0780", "Aplicações de gestão administrativa", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0781", "Análise de sistemas de informação", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' The same non-plain mark used in 0772 to 0775 recurs in 0782 to 0785 and in 0790 and
            ' 0791. A text search for a plain hyphen will not find these ten names.
            CriaUFCD("0782", "Programação em C/C++ ­ estrutura básica e conceitos fundamentais", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0783", "Programação em C/C++ ­ ciclos e decisões", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0784", "Programação em C/C++ ­ funções e estruturas", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0785", "Programação em C/C++ ­ formas complexas", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0786", "Instalação e configuração de sistemas de gestão de bases de dados", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0787", "Administração de bases de dados", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0788", "Instalação e administração de servidores WEB", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0789", "Fundamentos de linguagem JAVA", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            ' 0790 and 0791 share the 'Programação em JAVA' stem, while 0789 above them starts
            ' with 'Fundamentos' and has no separator mark at all.
            CriaUFCD("0790", "Programação em JAVA ­ applets", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0791", "Programação em JAVA ­ avançada", 50, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0792", "Criação de páginas para a web em hipertexto", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
            CriaUFCD("0793", "Scripts CGI e folhas de estilo", 25, "481039", "481", "Ciências Informáticas", "Técnico/a de Informática - Sistemas", 4)
        End Sub

        Public Overrides Function Version() As String
            ' The dotted form of the class-name suffix 2016015. It is a literal and is not derived
            ' from the class name.
            Return "2016.015"
        End Function

    End Class
End Namespace
