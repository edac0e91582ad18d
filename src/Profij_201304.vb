' Corrects course and discipline names in the Estatistica database and then builds eleven
' curriculum entries for course 387. Run passes the school key to the inherited MotherRun.
' ChildRun holds the steps: four course-name UPDATEs, one discipline rename, then matrix calls in
' sequence order 1 to 11. Bd names the target database, and Version and CreatedOn label this
' update.
Imports InovarMais.Core
Imports InovarMais.Core.SQL

Namespace LorroTix

    Friend Class Profij_201304
        Inherits LorroTix.ProfijHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Estatistica
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 10, 17, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub


        Public Overrides Sub ChildRun(pkEscola As Integer)


            'Corrigir Titulo do curso
            X([Shared].BdItem.Estatistica, "UPDATE C_Curso   SET Nome = 'Assistente Familiar e de Apoio à Comunidade' , FK_NivelEnsino = 20  WHERE  nome = 'Assistente Familiar e de Apoio á Comunidade' and Codigo_Interno = 387  ", SQL.EmptyParam)
            ' Each UPDATE matches the old spelling together with Codigo_Interno, so the same wrong
            ' name is fixed once per code with its own FK_NivelEnsino (20 for 387, 19 for 378).
            ' Once a row is renamed, the WHERE no longer matches it.
            X([Shared].BdItem.Estatistica, "UPDATE C_Curso   SET Nome = 'Assistente Familiar e de Apoio à Comunidade' , FK_NivelEnsino = 19  WHERE  nome = 'Assistente Familiar e de Apoio á Comunidade' and Codigo_Interno = 378  ", SQL.EmptyParam)
            ' The electrician course follows the same pattern: 251 gets level 19 and 259 gets
            ' level 20.
            X([Shared].BdItem.Estatistica, "UPDATE C_Curso   SET Nome = 'Electricista de Instalações' , FK_NivelEnsino = 19  WHERE  nome = 'Electrecista de Instalações' and Codigo_Interno = 251  ", SQL.EmptyParam)
            X([Shared].BdItem.Estatistica, "UPDATE C_Curso   SET Nome = 'Electricista de Instalações' , FK_NivelEnsino = 20  WHERE  nome = 'Electrecista de Instalações' and Codigo_Interno = 259  ", SQL.EmptyParam)

            ' This targets the discipline by primary key 530 with no check on its current name, so
            ' each run rewrites NomeExtenso.
            X([Shared].BdItem.Estatistica, "UPDATE C_Disciplina   SET NomeExtenso = 'Atividades Económicas' WHERE PK_Disciplina = 530", SQL.EmptyParam)

            'CriaMatrizEDistribuicaoCurricularByIdCurso(int PkCurso, byte sequencia, int pkDisciplina, string areaDisciplinencia, string categoria, byte horasNaoPresenciais, short horasPresenciais, short duracao)

            Call CriaMatrizEDistribuicaoCurricular(387, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, 20)
            ' Read with the parameter order in the comment above, this gives course 387 sequence 2
            ' with discipline 13, 21 non-presential hours, 192 presential hours and duration 20.
            ' Sequences 2 to 5 share those hours.
            Call CriaMatrizEDistribuicaoCurricular(387, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, 20)
            ' From sequence 7 the category becomes Cidadania e Sociedade. From sequence 10 the
            ' area becomes Cientifica, with 333 presential hours for both discipline 65 and
            ' discipline 70.
            Call CriaMatrizEDistribuicaoCurricular(387, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, 20)
            Call CriaMatrizEDistribuicaoCurricular(387, 11, 70, "Cientifica", "Ciências Aplicadas", 0, 333, 20)


        End Sub


        Public Overrides Function Version() As String
            Return "2013.04"
        End Function

    End Class


End Namespace
