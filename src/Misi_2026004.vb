' GEST update 2026.004 makes a long series of CriaUFCD calls, most of them under course reference
' 481041 with course code 481 and level 4. The three calls before the comment use UC-prefixed
' codes, and the rest use four-digit codes. Every call has the same eight-argument shape, so among
' the 481041 calls only the code, the name and the third argument differ.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026004
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 3, 11, 16, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' UC00294 is passed 50 and UC00892 25 here; update 2026.006 moves the cursos_ufcd rows
        ' with these codes, under 481041 and level 4, to these same values.
        CriaUFCD("UC00294", "Utilizar aplicações digitais de produtividade, colaboração e comunicação", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("UC00892", "Organizar informação e tratar dados de apoio à gestão", 25, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        ' This is the only call here under another reference, 811177, with course code 811 and the
        ' reference name Cozinheiro/a.
        CriaUFCD("UC03555", "Interagir em língua estrangeira no serviço de cozinha", 50, "811177", "811", "Hotelaria e Restauração", "Cozinheiro/a", 4)

        'criar novas udfc

        CriaUFCD("0822", "Gestão e organização da informação", 25, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        ' Code 7846 also appears in update 2025.013, there under reference 481038 at level 2; here
        ' it is passed with 481041 and level 4.
        CriaUFCD("7846", "Informática - noções básicas", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0832", "Equipamentos passivos de redes", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0833", "Equipamentos ativos de redes", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0834", "Windows server - instalação e configuração de rede", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0835", "Windows server - instalação e configuração de serviços", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        ' Among the 481041 calls, only 0822, 0836 and UC00892 pass 25 and the other sixteen pass
        ' 50, so the third arguments sum to 875 over the 19 calls.
        CriaUFCD("0836", "Linux - instalação e configuração", 25, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0837", "Linux - kernel e componentes do sistema", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0838", "Linux - administração", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0839", "Linux - serviços de redes", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0840", "Servidores web", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0841", "Servidores web e acesso à Internet", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0842", "Servidores de e-mail - samba", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0843", "Servidores de e-mail - postfix e data/hora", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0844", "Segurança de redes", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        CriaUFCD("0845", "Segurança de redes - firewall", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)
        ' The four-digit codes run without a gap from 0832 to 0846, fifteen units that follow 0822
        ' and 7846.
        CriaUFCD("0846", "Instalação e gestão de redes - projeto", 50, "481041", "481", "Ciências Informáticas", "Técnico/a de Informática - Instalação e Gestão de Redes", 4)

    End Sub

End Class
End Namespace
