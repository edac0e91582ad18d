Imports LorroTix.RegularHelper.AnoLicenciatura
Imports LorroTix.RegularLicenciaturaHelper


Namespace LorroTix
Friend Class Regular_2012421
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.421"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 02, 25, 11, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        DoWork(pkEscola)
    End Sub


    Private Sub DoWork(pkEscola As Integer)
        Dim idcurso As Integer = 689
        Dim idDisciplina As Integer = 1292


        If CriaCurriculoLicenciatura("Gestão Hoteleira e Turismo", "Gestão Hoteleira e Turismo", idcurso) Then
            CriaDisciplinaAndAddToCurso(idDisciplina, GetDisciplinasCursoGestaoHoteleiraTurismo(), pkEscola, idcurso)
        End If
    End Sub

    Private Sub CriaDisciplinaAndAddToCurso(ByRef idDisciplina As Integer, discips As RegularLicenciaturaHelper.Disciplina(), pkEscola As Integer, idCurso As Integer)
        For Each disc In discips
            CriaDisciplinaAndAddToCursos(If(disc.Id = 0, idDisciplina, disc.Id), disc.Nome, disc.Horas, disc.Ano, disc.Semestre, disc.ECTS, pkEscola, {idCurso}, disc.IdGrupo, disc.Id = 0)

            If disc.Id = 0 Then
                idDisciplina += 1
            End If
        Next
    End Sub
    Private Sub CriaDisciplinaAndAddToCursos(idDiscip As Integer, nome As String, horas As Double, ano As RegularHelper.AnoLicenciatura, semestre As Integer, ects As Double, pkEscola As Integer, cursos As IEnumerable(Of Integer), grupoOpcao As Integer, tryCriaDisciplina As Boolean)
        Dim idDisc As Integer = idDiscip
        If tryCriaDisciplina Then
            Dim idExiste = GetIDDisciplinaSeExistir(Trim(nome))
            If idExiste = 0 Then
                Dim str As String = TryGetSiglaFromNome(nome)
                CriaDisciplina(idDisc, nome, str, str, 1, False)
            Else
                idDisc = idExiste
            End If
        End If

        Dim horasSemanais As Double = horas / 15.0
        Dim regimeAnual As Integer = CInt(Math.Round(horasSemanais, MidpointRounding.AwayFromZero))
        For Each idCurso In cursos
            RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(idCurso, idDisc, grupoOpcao,
                                                          "Teórico/Prática", "Coletiva", horasSemanais, ano, semestre, regimeAnual, pkEscola)
        Next
    End Sub

    ''' <summary>
    ''' Tenta deduzir sigla a partir do nome da disciplina
    ''' </summary>
    ''' <param name="nome"></param>
    ''' <returns></returns>
    Private Function TryGetSiglaFromNome(nome As String) As String
        If String.IsNullOrWhiteSpace(nome) Then
            Return nome
        End If

        Dim nomeDisc As String = Trim(nome)
        Dim sigla As String = ""

        Dim nomesDisc As String() = nomeDisc.Split(" ")
        For Each s In nomesDisc
            If s = "I" OrElse s = "II" Then
                sigla += s
            Else
                If s.Length > 2 Then
                    sigla += (s.First() + ".").ToUpper.ToString
                End If
            End If
        Next

        Return sigla
    End Function

    Private Function GetDisciplinasCursoGestaoHoteleiraTurismo() As RegularLicenciaturaHelper.Disciplina()
        Dim discips As New List(Of RegularLicenciaturaHelper.Disciplina)


        discips.Add(New Disciplina("Introdução ao Turismo", AnoLicenciatura.Primeiro, 1, 115.0, 9.0))
        discips.Add(New Disciplina("Introdução às Operações Hoteleiras", AnoLicenciatura.Primeiro, 1, 94.0, 9.0))
        discips.Add(New Disciplina("Introdução à Economia", AnoLicenciatura.Primeiro, 1, 89.0, 9.0))
        discips.Add(New Disciplina("Inglês", AnoLicenciatura.Primeiro, 1, 114.0, 9.0) With {.Id = 13, .IdGrupo = 25})
        discips.Add(New Disciplina("Francês", AnoLicenciatura.Primeiro, 1, 114.0, 9.0) With {.Id = 14, .IdGrupo = 25})
        discips.Add(New Disciplina("Língua Nacional I", AnoLicenciatura.Primeiro, 1, 94.0, 9.0))
        discips.Add(New Disciplina("Língua Materna", AnoLicenciatura.Primeiro, 1, 94.0, 9.0))

        discips.Add(New Disciplina("Organização e Estrutura da Empresa", AnoLicenciatura.Primeiro, 2, 99.0, 9.0))
        discips.Add(New Disciplina("Matemática", AnoLicenciatura.Primeiro, 2, 135.0, 9.0))
        discips.Add(New Disciplina("Tecnologias Digitais Aplicadas ao Turismo", AnoLicenciatura.Primeiro, 2, 99.0, 9.0))
        discips.Add(New Disciplina("Ética e Responsabilidade Social", AnoLicenciatura.Primeiro, 2, 132.0, 9.0))

        discips.Add(New Disciplina("Inglês", AnoLicenciatura.Primeiro, 2, 135.0, 9.0) With {.Id = 13, .IdGrupo = 25})
        discips.Add(New Disciplina("Francês", AnoLicenciatura.Primeiro, 2, 135.0, 9.0) With {.Id = 14, .IdGrupo = 25})


        discips.Add(New Disciplina("Geografia do Turismo", AnoLicenciatura.Segundo, 3, 94.0, 9.0))
        discips.Add(New Disciplina("Direito e Legislação do Turismo", AnoLicenciatura.Segundo, 3, 135.0, 9.0))
        discips.Add(New Disciplina("Liderança e Comportamento Organizacional", AnoLicenciatura.Segundo, 3, 135.0, 9.0))

        discips.Add(New Disciplina("Inglês", AnoLicenciatura.Segundo, 3, 135.0, 9.0) With {.Id = 13, .IdGrupo = 43})
        discips.Add(New Disciplina("Francês", AnoLicenciatura.Segundo, 3, 135.0, 9.0) With {.Id = 14, .IdGrupo = 43})
        discips.Add(New Disciplina("Língua Nacional II", AnoLicenciatura.Segundo, 3, 101.0, 9.0))

        discips.Add(New Disciplina("Contabilidade Geral e Hoteleira", AnoLicenciatura.Segundo, 4, 99.0, 9.0))
        discips.Add(New Disciplina("Nutrição e Higiene Alimentar", AnoLicenciatura.Segundo, 4, 135.0, 9.0))
        discips.Add(New Disciplina("Enogastronomia", AnoLicenciatura.Segundo, 4, 135.0, 9.0))
        discips.Add(New Disciplina("Marketing Turistico", AnoLicenciatura.Segundo, 4, 96.0, 9.0))

        discips.Add(New Disciplina("Inglês", AnoLicenciatura.Segundo, 4, 135.0, 9.0) With {.Id = 13, .IdGrupo = 44})
        discips.Add(New Disciplina("Francês", AnoLicenciatura.Segundo, 4, 135.0, 9.0) With {.Id = 14, .IdGrupo = 44})

        discips.Add(New Disciplina("Estatística e Métodos de Pesquisa em Turismo I", AnoLicenciatura.Terceiro, 5, 135.0, 9.0))
        discips.Add(New Disciplina("Gestão de Alimentos e Bebidas", AnoLicenciatura.Terceiro, 5, 135.0, 9.0))
        discips.Add(New Disciplina("Gestão da Qualidade", AnoLicenciatura.Terceiro, 5, 135.0, 9.0))
        discips.Add(New Disciplina("Cultura Angolana", AnoLicenciatura.Terceiro, 5, 99.0, 9.0))
        discips.Add(New Disciplina("Técnicas de Produção e Serviço Hoteleiro", AnoLicenciatura.Terceiro, 5, 96.0, 9.0))

        discips.Add(New Disciplina("Estatística e Métodos de Pesquisa em Turismo II", AnoLicenciatura.Terceiro, 6, 135.0, 9.0))
        discips.Add(New Disciplina("Gestão de Alojamento e Restauração", AnoLicenciatura.Terceiro, 6, 96.0, 9.0))
        discips.Add(New Disciplina("Gestão de Agências de Viagens", AnoLicenciatura.Terceiro, 6, 135.0, 9.0))
        discips.Add(New Disciplina("Organização de Eventos", AnoLicenciatura.Terceiro, 6, 99.0, 9.0))
        discips.Add(New Disciplina("Negociação e Técnicas de Vendas", AnoLicenciatura.Terceiro, 6, 135.0, 9.0))

        discips.Add(New Disciplina("Planeamento e Desenvolvimento do Turismo I", AnoLicenciatura.Quarto, 7, 135.0, 9.0))
        discips.Add(New Disciplina("Turismo Sustentável", AnoLicenciatura.Quarto, 7, 99.0, 9.0))
        discips.Add(New Disciplina("Produtos Turisticos", AnoLicenciatura.Quarto, 7, 99.0, 9.0))
        discips.Add(New Disciplina("Sistemas de Transportes Turisticos", AnoLicenciatura.Quarto, 7, 135.0, 9.0))
        discips.Add(New Disciplina("Turismo e Território", AnoLicenciatura.Quarto, 7, 132.0, 9.0))

        discips.Add(New Disciplina("Planeamento e Desenvolvimento do Turismo II", AnoLicenciatura.Quarto, 8, 135.0, 9.0))
        discips.Add(New Disciplina("Gestão de Equipamentos em Hotelaria", AnoLicenciatura.Quarto, 8, 233.0, 9.0))
        discips.Add(New Disciplina("Gestão Hoteleira", AnoLicenciatura.Quarto, 8, 232.0, 9.0))
        discips.Add(New Disciplina("Simulação Empresarial / Estágio", AnoLicenciatura.Quarto, 8, 300.0, 9.0))


        Return discips.ToArray
    End Function


End Class
End Namespace
