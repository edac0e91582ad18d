Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023003
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The target database is BdItem.Escola, the same as in every other step here.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.003"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 3, 22, 15, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the school key unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Adds seven modules to course 481040 at level 4, the same course and level as step 2022.005.
    ''' Calls are not in code order, since 10790 follows 10795.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The seven rows add 300 hours: five at 50 (10792, 10793, 10794, 5425, 10871) and two at
        ' 25 (10795, 10790). With the 1200 hours in step 2022.005, the calls for course 481040 in
        ' these two steps total 1500 hours.
        CriaUFCD("10792", "Programação ASP.Net Core MVC", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10793", "Fundamentos de Python", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10794", "Programação avançada com Python", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10795", "Segurança no desenvolvimento de software", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10790", "Projeto de programação", 25, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        ' 5425 is the only four-digit code in this step. None of the seven codes here repeats a
        ' code from step 2022.005.
        CriaUFCD("5425", "Projeto de tecnologias e programação de sistemas de informação", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
        CriaUFCD("10871", "Introdução à administração de sistemas", 50, "481040", "481", "Ciências Informáticas", "Programador/a de Informática", 4)
    End Sub

End Class
End Namespace
