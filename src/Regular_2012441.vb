' Adds a fixed list of disciplines, all marked AnoLicenciatura.Terceiro, to course cursoMusica
' (573) for school year 2023. ChildRun hands the school key to AtualizacaoMetropolitana, which
' walks the list from GetDisciplinas. Each entry is resolved to a discipline key by its own Id, by
' a name lookup, or by creating a new discipline.
' CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente is then called for that key in every
' course listed in pkCursos.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite
Imports LorroTix.RegularLicenciaturaHelper

Namespace LorroTix
    Friend Class Regular_2012441
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.441"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 8, 11, 18, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            AtualizacaoMetropolitana(pkEscola)

        End Sub

        Public Sub AtualizacaoMetropolitana(pkEscola As Integer)
            Const anoLectivo As Integer = 2023 'pus 2023 para novos anos tem que se mudar para dois anos

            'Licenciaturas com 3 anos

            'Criar disciplinas que nao existam no Sigesc. 
            'Caso possível as que não tem pico apontado tb . 
            Dim PkDisciplinaInicial As Integer = 1337
            Const cursoMusica As Integer = 573

            ' Every discipline is placed in every course in this array, so adding a course key
            ' here repeats the whole list for that course.
            Dim pkCursos As Integer() = {cursoMusica}

            Dim listaDisciplinas = GetDisciplinas()

            For Each disciplina In listaDisciplinas

                Dim pkDisciplina As Integer = 0

                ' An entry with a positive Id is used as given and is never looked up or created.
                If disciplina.Id > 0 Then
                    pkDisciplina = disciplina.Id
                Else
                    ' The lookup uses the trimmed name. A name already present reuses its key, so
                    ' a rerun does not create the same discipline again.
                    Dim id = GetIDDisciplinaSeExistir(Trim(disciplina.Nome))

                    If id = 0 Then
                        ' New keys start at PkDisciplinaInicial and go up by one per created
                        ' discipline, in list order. If the first two entries are both unknown,
                        ' they get 1337 and 1338. A known third entry uses its found key and
                        ' leaves the counter alone. The sigla fills two arguments.
                        Dim sigla As String = TryGetSiglaFromNomeDisciplina(disciplina.Nome)
                        CriaDisciplina(PkDisciplinaInicial, disciplina.Nome, sigla, sigla, 1, False)
                        pkDisciplina = PkDisciplinaInicial
                        PkDisciplinaInicial += 1
                    Else
                        pkDisciplina = id
                    End If
                End If

                If pkDisciplina = 0 Then
                    Continue For
                End If

                For Each PkCurso As Integer In pkCursos
                    ' The entry's Tipo, Caracteristicas, Horas, Ano, Semestre and ECTS pass
                    ' straight through, together with the school year 2023 and a 0 in the fourth
                    ' position.
                    CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, PkCurso, pkDisciplina, 0, disciplina.Tipo, disciplina.Caracteristicas, disciplina.Horas, disciplina.Ano, disciplina.Semestre, disciplina.ECTS, anoLectivo)
                Next
            Next
        End Sub

        Private Function GetDisciplinas() As List(Of Disciplina)
            ' These two strings are the last constructor argument of each entry and split the
            ' subjects into two groups.
            Dim flsAuxiliares = "Prática"
            Dim flsCurriculares = "Teórico/Prática"

            Dim listaDisciplinas As New List(Of Disciplina)

            'Musica
            listaDisciplinas.Add(New Disciplina("Prática Coral I", AnoLicenciatura.Terceiro, 5, 1, 2, flsAuxiliares))
            listaDisciplinas.Add(New Disciplina("Prática Coral II", AnoLicenciatura.Terceiro, 6, 1, 2, flsAuxiliares))

            listaDisciplinas.Add(New Disciplina("Psicologia Da Performance Musical I", AnoLicenciatura.Terceiro, 5, 1, 2, flsCurriculares))
            listaDisciplinas.Add(New Disciplina("Psicologia Da Performance Musical II", AnoLicenciatura.Terceiro, 6, 1, 2, flsCurriculares))

            listaDisciplinas.Add(New Disciplina("Músicas Do Mundo I", AnoLicenciatura.Terceiro, 5, 1, 2, flsAuxiliares))
            listaDisciplinas.Add(New Disciplina("Músicas Do Mundo II", AnoLicenciatura.Terceiro, 6, 1, 2, flsAuxiliares))

            listaDisciplinas.Add(New Disciplina("Projeto De Campo I", AnoLicenciatura.Terceiro, 5, 1, 2, flsAuxiliares))
            listaDisciplinas.Add(New Disciplina("Projeto De Campo II", AnoLicenciatura.Terceiro, 6, 1, 2, flsAuxiliares))

            listaDisciplinas.Add(New Disciplina("Correntes Da Música Em Portugal I", AnoLicenciatura.Terceiro, 5, 1, 2, flsCurriculares))
            listaDisciplinas.Add(New Disciplina("Correntes Da Música Em Portugal II", AnoLicenciatura.Terceiro, 6, 1, 2, flsCurriculares))

            listaDisciplinas.Add(New Disciplina("Composição Estilística I", AnoLicenciatura.Terceiro, 5, 1, 2, flsCurriculares))
            listaDisciplinas.Add(New Disciplina("Composição Estilística II", AnoLicenciatura.Terceiro, 6, 1, 2, flsCurriculares))

            listaDisciplinas.Add(New Disciplina("Composição Livre I", AnoLicenciatura.Terceiro, 5, 1, 2, flsCurriculares))
            listaDisciplinas.Add(New Disciplina("Composição Livre II", AnoLicenciatura.Terceiro, 6, 1, 2, flsCurriculares))

            listaDisciplinas.Add(New Disciplina("Criatividade Musical I", AnoLicenciatura.Terceiro, 5, 1, 2, flsAuxiliares))
            listaDisciplinas.Add(New Disciplina("Criatividade Musical II", AnoLicenciatura.Terceiro, 6, 1, 2, flsAuxiliares))

            Return listaDisciplinas
        End Function

    End Class
End Namespace
