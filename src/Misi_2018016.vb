' Registers civil-protection UFCD entries for referential 861264 through the inherited CriaUFCD.
' Run passes the school key to MotherRun, ChildRun holds the registrations without reading that
' key, and Version returns the update identifier.
Namespace LorroTix
Class Misi_2018016
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2018.016"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 3, 11, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each call passes the unit code, title, a 25 or 50 value, referential "861264", its area code
    ''' "861", the area name, the referential name and the final number 4. Five-digit codes such as
    ''' 10179 are passed as strings, just like the four-digit ones, so no padding or numeric
    ''' conversion happens here.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'NOVAS UFCD
        CriaUFCD("10179", "Proteção e socorro – sistemas de comando e controlo", 50, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("10180", "Logística nas operações de socorro", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("9879", "Combustão, propagação e métodos de extinção", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        ' ChrW(173) inserts a Unicode soft hyphen after the visible "-", so the stored title holds
        ' both characters.
        CriaUFCD("9887", "Extinção de incêndios rurais -" & ChrW(173) & " iniciação", 50, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("10181", "Meteorologia e climatologia", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("10182", "Comunicações em proteção civil", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("9906", "Socorrismo básico", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)
        CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "861264", "861", "Proteção de Pessoas e Bens", "Técnico/a de Proteção Civil", 4)

    End Sub

End Class
End Namespace
