' GEST update 2025.013 adds two units through the inherited CriaUFCD, each under its own course
' reference, course code, course name and level.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025013
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.013"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 11, 26, 14, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' 7846 gets level 2 under reference 481038, while 9852 gets level 4 under 761175; in both
        ' calls the course code is the reference's first three digits.
        CriaUFCD("7846", "Informática - noções básicas", 50, "481038", "481", "Ciências Informáticas", "Operador/a de Informática", 2)
        CriaUFCD("9852", "Cuidados básicos de higiene em crianças e jovens", 50, "761175", "761", "Serviços de Apoio a Crianças e Jovens", "Técnico/a de Ação Educativa", 4)
    End Sub

End Class
End Namespace
