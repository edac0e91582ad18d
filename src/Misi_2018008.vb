' Registers nine UFCD training units for the Assistente de Cuidados de Beleza course, level 2 in
' area 815, as a versioned update against the master database. Run hands the school key to the
' base class's MotherRun. The ChildRun override holds the CriaUFCD calls, and Version and
' CreatedOn label the update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Misi_2018008
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    ''' <summary>
    ''' Across the update classes shown, a later version label always carries a later CreatedOn.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2018.008"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 8, 29, 15, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each call passes unit code, unit name, hours (25 or 50 here), six-digit course code, the
    ''' area code that prefixes it (815342 begins with 815), area name, course name and level.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ASSISTENTE DE CUIDADOS DE BELEZA#
        CriaUFCD("3629", "Manutenção de equipamentos", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("3564", "Primeiros socorros", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        ' Units 7852 to 8600 repeat, with identical names and hours, units that Misi_2018005
        ' registers under course 761361, so the same unit code ends up attached to two courses.
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
        CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "815342", "815", "Cuidados de Beleza", "Assistente de Cuidados de Beleza", 2)
    End Sub
End Class
End Namespace
