' Defines a Misi database update step that adds curricular units for two level-4 EFA courses, one
' in hotel accommodation and one in sport. ChildRun calls two private builders in turn. Each
' builder fixes the course's area codes, area name, title and level. It then passes these, with
' each unit's code, title and two numbers, to CriaUFCD.
Namespace LorroTix
Class Misi_2026022
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.022"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 06, 16, 00, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        CriaUcsEFA_TecnicoAlojamentoHoteleiro()
        CriaUcsEFA_TecnicoDesporto()
    End Sub

    Private Sub CriaUcsEFA_TecnicoAlojamentoHoteleiro()

        ' Curso de Nível 4 - Técnico/a de Alojamento Hoteleiro
        Dim codigoAreaEFA As String = "811RA002"
        ' The education area code is the first three characters of the EFA area code, so
        ' "811RA002" gives "811".
        Dim codigoAreaED As String = "811"
        Dim areaEducacaoFormacao As String = "Hotelaria e Restauração"
        Dim curso As String = "Técnico/a de Alojamento Hoteleiro"
        Dim nivel As Integer = 4
        ' In every call in this file the last number is 0.09 times the third: 50 gives 4.5 and 25
        ' gives 2.25.
        CriaUFCD("UC00050", "Interagir em inglês no serviço de alojamento hoteleiro", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

    End Sub

    Private Sub CriaUcsEFA_TecnicoDesporto()

        ' Curso de Nível 4 - Técnico/a de Desporto 
        Dim codigoAreaEFA As String = "813RA146"
        ' Same rule as above, so "813RA146" yields "813".
        Dim codigoAreaED As String = "813"
        Dim areaEducacaoFormacao As String = "Desporto"
        Dim curso As String = "Técnico/a de Desporto"
        Dim nivel As Integer = 4
        ' All three sport units pass True and share the course values set above. They differ only
        ' in code, title and the two numbers.
        CriaUFCD("UC03654", "Aplicar técnicas da modalidade de voleibol", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03655", "Aplicar técnicas de modalidades de futebol e de futsal", 25, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 2.25)
        CriaUFCD("UC03660", "Aplicar técnicas de modalidades de treino de cardiofitness e de musculação", 50, codigoAreaEFA, codigoAreaED, areaEducacaoFormacao, curso, nivel, True, 4.5)

    End Sub

End Class
End Namespace
