Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026003
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Digits follow the class name suffix 2026003, and the dot separates the year part.
        Return "2026.003"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 24, 16, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Codes 10397 and 6677 share a name but differ in hours, 25 and 50, and in reference and
    ''' course. UC03554 passes blank reference and course values.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Reference 762374 begins with its course code 762, the same prefix rule the other rows
        ' with a reference follow.
        CriaUFCD("10397", "Língua inglesa - desenvolvimento psicossocial", 25, "762374", "762", "Trabalho Social e Orientação", "Técnico/a de Apoio Psicossocial", 4)
        ' The code mixes letters and digits, which works because every code is passed as a string.
        ' Level 4 is still set.
        CriaUFCD("UC03554", "Interagir em inglês no serviço de cozinha", 50, "", "", "", "", 4)
        ' Course 815 with Cuidados de Beleza is the pair used throughout step 2025.005, here under
        ' another reference name.
        CriaUFCD("6677", "Língua inglesa - desenvolvimento psicossocial", 50, "815343 ", "815", "Cuidados de Beleza", "Técnico/a de Massagem de Estética e Bem-Estar", 4)

    End Sub

End Class
End Namespace
