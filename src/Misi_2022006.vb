Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Adds the ITED modules 10527 to 10530 to course 522238 in area 522 at level 4.
''' </summary>
Friend Class Misi_2022006
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' As in the other steps, the target database is BdItem.Escola.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 9, 27, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the school key unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each of the four rows is 25 hours, so 100 hours in all.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The four codes run consecutively from 10527 to 10530. Each call uses course "522238",
        ' whose first three digits match area "522", plus the same area text, course text and
        ' level 4.
        CriaUFCD("10527", "Instalações ITED - introdução", 25, "522238", "522", "Eletricidade e Energia", "Técnico/a de Instalações Elétricas", 4)
        CriaUFCD("10528", "Instalações ITED - aplicações em moradia unifamiliar", 25, "522238", "522", "Eletricidade e Energia", "Técnico/a de Instalações Elétricas", 4)
        CriaUFCD("10529", "Instalações ITED - fibras óticas", 25, "522238", "522", "Eletricidade e Energia", "Técnico/a de Instalações Elétricas", 4)
        CriaUFCD("10530", "Instalações ITED - execução de projetos comunicações", 25, "522238", "522", "Eletricidade e Energia", "Técnico/a de Instalações Elétricas", 4)
    End Sub

End Class
End Namespace
