Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Avaliacoes
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.Default
Imports LorroTix.DALENSINOBASICO
Imports LorroTix.Utils
Imports SubSonic
Imports System.Web
Imports System.Runtime.InteropServices

Namespace LorroTix.DALENSINOBASICO

    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Creates three technological subjects, then a CEF curriculum and its subject hours for
        ''' courses 349 to 353. Each block adds matrix rows only when CriaCurriculosCEF returns
        ''' True. The course id in every CriaMatrizEDistribuicaoCurricular call must equal the
        ''' fourth argument of the CriaCurriculosCEF call that guards it.
        ''' </summary>
        Private Sub Actualiza_2013_04_22_10_55_00()
            'Nova Oferta do CEF 

            ' 2 - Pintura de Azulejo
            ' D509 - Técnicas Simples de Pintura de Azulejo 
            ' D510 - Projecto e Pintura de Painéis de Azulejo 
            ' D511 - Técnicas de Acabamento em Azulejo 

            CriaNovasDisciplinas(509, "Técnicas Simples de Pintura de Azulejo", "T.S.P.A.", "TSPA", 1)
            ' Subjects 509, 510 and 511 are referenced by every course block below, so they must
            ' be created before those blocks run.
            CriaNovasDisciplinas(510, "Projecto e Pintura de Painéis de Azulejo", "P.P.P.A.", "PPPA", 1)
            CriaNovasDisciplinas(511, "Técnicas de Acabamento em Azulejo", "T.A.A.", "TAA", 1)


            'Artesão/ã Pintor/a de Azulejo - Nível II - Início - FK_Curso = 349 (7.º ano)
            'Artesão/ã Pintor/a de Azulejo - Nível II - FK_Curso = 350 (8.º ano)
            'Artesão/ã Pintor/a de Azulejo - Nível III - FK_Curso = 351 (9.º ano)
            'Artesão/ã Pintor/a de Azulejo - Nível IV - FK_Curso = 352 (10.º Ano)
            'Artesão/ã Pintor/a de Azulejo - Nível IV - FK_Curso = 353 (12.º Ano)

            If CriaCurriculosCEF("Pintura de Azulejo", "Artesão/ã Pintor/a de Azulejo", 2, 349, 14, 215308, 1, 0) Then
                Dim listaPercentagens As New List(Of Double)

                'Artesão/ã Pintor/a de Azulejo - Nível II - Início - FK_Curso = 349 (7.º ano)
                'Artesão/ã Pintor/a de Azulejo - Nível II
                'http://www.catalogo.anqep.gov.pt/QualificationProcesses/Details/0x784h2qk9rss

                CriaMatrizEDistribuicaoCurricular(349, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, listaPercentagens) '(CursoID, Disciplina, FK_AreaDisciplinaModuloExterno, Area , AreaDisciplina, NumeroHoras, listPercentagens)

                'Módulos CEF Base
                CriaMatrizEDistribuicaoCurricular(349, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Português
                ' Modules 13 to 16 pass 21 as FK_AreaDisciplinaModuloExterno, while every other
                ' row passes 0.
                CriaMatrizEDistribuicaoCurricular(349, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Inglês
                CriaMatrizEDistribuicaoCurricular(349, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Espanhol
                CriaMatrizEDistribuicaoCurricular(349, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Francês
                CriaMatrizEDistribuicaoCurricular(349, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Literacia Informacional e Tecnológica
                CriaMatrizEDistribuicaoCurricular(349, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaPercentagens) 'Módulo de Estudos de Cidadania
                CriaMatrizEDistribuicaoCurricular(349, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Aprender com Autonomia
                CriaMatrizEDistribuicaoCurricular(349, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaPercentagens) 'Módulo de Empregabilidade e Empreendedorismo

                'Ciências Aplicadas
                CriaMatrizEDistribuicaoCurricular(349, 65, 0, "Cientifica", "Ciências Aplicadas", 190, listaPercentagens) 'Módulo de Preservação do Património ou outro equivalente para esta oferta 
                CriaMatrizEDistribuicaoCurricular(349, 66, 0, "Cientifica", "Ciências Aplicadas", 98, listaPercentagens) 'Módulo de Segurança e Saúde no Trabalho ou outro equivalente para esta oferta 

                'Disciplinas Profissionais - Tecnológica
                'Carga horária mínima de 700 horas
                CriaMatrizEDistribuicaoCurricular(349, 509, 0, "Tecnológica", "Tecnologias Específicas", 350, listaPercentagens) 'D509 - Técnicas Simples de Pintura de Azulejo 
                ' The three technological subjects total 350 + 330 + 160 = 840 hours, above the
                ' 700-hour minimum noted. Every course below repeats these three values.
                CriaMatrizEDistribuicaoCurricular(349, 510, 0, "Tecnológica", "Tecnologias Específicas", 330, listaPercentagens) 'D510 - Projecto e Pintura de Painéis de Azulejo 
                CriaMatrizEDistribuicaoCurricular(349, 511, 0, "Tecnológica", "Tecnologias Específicas", 160, listaPercentagens) 'D511 - Técnicas de Acabamento em Azulejo 
            End If


            'Artesão/ã Pintor/a de Azulejo - Nível II - FK_Curso = 350 (8.º ano)
            'Artesão/ã Pintor/a de Azulejo - Nível II
            'http://www.catalogo.anqep.gov.pt/QualificationProcesses/Details/0x784h2qk9rss

            If CriaCurriculosCEF("Pintura de Azulejo", "Artesão/ã Pintor/a de Azulejo", 2, 350, 15, 215308, 1, 0) Then
                Dim listaPercentagens As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(350, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, listaPercentagens) '(CursoID, Disciplina, FK_AreaDisciplinaModuloExterno, Area , AreaDisciplina, NumeroHoras, listPercentagens)

                'Módulos CEF Base
                CriaMatrizEDistribuicaoCurricular(350, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Português
                CriaMatrizEDistribuicaoCurricular(350, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Inglês
                CriaMatrizEDistribuicaoCurricular(350, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Espanhol
                CriaMatrizEDistribuicaoCurricular(350, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Francês
                CriaMatrizEDistribuicaoCurricular(350, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Literacia Informacional e Tecnológica
                CriaMatrizEDistribuicaoCurricular(350, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, listaPercentagens) 'Módulo de Estudos de Cidadania
                CriaMatrizEDistribuicaoCurricular(350, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Aprender com Autonomia
                CriaMatrizEDistribuicaoCurricular(350, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, listaPercentagens) 'Módulo de Empregabilidade e Empreendedorismo

                'Ciências Aplicadas
                CriaMatrizEDistribuicaoCurricular(350, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listaPercentagens) 'Módulo de Preservação do Património ou outro equivalente para esta oferta 
                CriaMatrizEDistribuicaoCurricular(350, 66, 0, "Cientifica", "Ciências Aplicadas", 45, listaPercentagens) 'Módulo de Segurança e Saúde no Trabalho ou outro equivalente para esta oferta 

                'Disciplinas Profissionais - Tecnológica
                'Carga horária mínima de 700 horas
                CriaMatrizEDistribuicaoCurricular(350, 509, 0, "Tecnológica", "Tecnologias Específicas", 350, listaPercentagens) 'D509 - Técnicas Simples de Pintura de Azulejo 
                CriaMatrizEDistribuicaoCurricular(350, 510, 0, "Tecnológica", "Tecnologias Específicas", 330, listaPercentagens) 'D510 - Projecto e Pintura de Painéis de Azulejo 
                CriaMatrizEDistribuicaoCurricular(350, 511, 0, "Tecnológica", "Tecnologias Específicas", 160, listaPercentagens) 'D511 - Técnicas de Acabamento em Azulejo 
            End If


            'Artesão/ã Pintor/a de Azulejo - Nível III - FK_Curso = 351 (9.º ano)
            'Artesão/ã Pintor/a de Azulejo - Nível III
            'http://www.catalogo.anqep.gov.pt/QualificationProcesses/Details/0x784h2qk9rmd

            If CriaCurriculosCEF("Pintura de Azulejo", "Artesão/ã Pintor/a de Azulejo", 2, 351, 16, 215308, 1, 0) Then
                Dim listaPercentagens As New List(Of Double)

                CriaMatrizEDistribuicaoCurricular(351, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) '(CursoID, Disciplina, FK_AreaDisciplinaModuloExterno, Area , AreaDisciplina, NumeroHoras, listPercentagens)

                'Módulos CEF Base
                CriaMatrizEDistribuicaoCurricular(351, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) 'Módulo de Português
                CriaMatrizEDistribuicaoCurricular(351, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) 'Módulo de Inglês
                CriaMatrizEDistribuicaoCurricular(351, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) 'Módulo de Espanhol
                CriaMatrizEDistribuicaoCurricular(351, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) 'Módulo de Francês
                CriaMatrizEDistribuicaoCurricular(351, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Literacia Informacional e Tecnológica

                CriaMatrizEDistribuicaoCurricular(351, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaPercentagens) 'Módulo de Estudos de Cidadania
                CriaMatrizEDistribuicaoCurricular(351, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Aprender com Autonomia
                CriaMatrizEDistribuicaoCurricular(351, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listaPercentagens) 'Módulo de Empregabilidade e Empreendedorismo

                'Ciências Aplicadas
                CriaMatrizEDistribuicaoCurricular(351, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listaPercentagens) 'Módulo de Preservação do Património ou outro equivalente para esta oferta 
                CriaMatrizEDistribuicaoCurricular(351, 67, 0, "Cientifica", "Ciências Aplicadas", 123, listaPercentagens) 'Módulo de Organização da Actividade ou outro equivalente para esta oferta

                'Disciplinas Profissionais - Tecnológica
                'Carga horária mínima de 700 horas
                CriaMatrizEDistribuicaoCurricular(351, 509, 0, "Tecnológica", "Tecnologias Específicas", 350, listaPercentagens) 'D509 - Técnicas Simples de Pintura de Azulejo 
                CriaMatrizEDistribuicaoCurricular(351, 510, 0, "Tecnológica", "Tecnologias Específicas", 330, listaPercentagens) 'D510 - Projecto e Pintura de Painéis de Azulejo 
                CriaMatrizEDistribuicaoCurricular(351, 511, 0, "Tecnológica", "Tecnologias Específicas", 160, listaPercentagens) 'D511 - Técnicas de Acabamento em Azulejo 
            End If


            'Artesão/ã Pintor/a de Azulejo - Nível IV - FK_Curso = 352 (10.ºano)
            'Artesão/ã Pintor/a de Azulejo - Nível IV
            'http://www.catalogo.anqep.gov.pt/QualificationProcesses/Details/0x783jkbg3pqp

            If CriaCurriculosCEF("Pintura de Azulejo", "Artesão/ã Pintor/a de Azulejo", 2, 352, 17, 215308, 1, 0) Then
                Dim listaPercentagens As New List(Of Double)

                'Sem Disciplinas de Opção
                'A oferta da cadeira de Inglês é facultativa nos CEF de nível secundário, de nível I, II e III.
                CriaMatrizEDistribuicaoCurricular(352, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) '(CursoID, Disciplina, FK_AreaDisciplinaModuloExterno, Area , AreaDisciplina, NumeroHoras, listPercentagens)

                'Módulos CEF Base
                CriaMatrizEDistribuicaoCurricular(352, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Português
                CriaMatrizEDistribuicaoCurricular(352, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Inglês
                CriaMatrizEDistribuicaoCurricular(352, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Espanhol
                CriaMatrizEDistribuicaoCurricular(352, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaPercentagens) 'Módulo de Francês
                CriaMatrizEDistribuicaoCurricular(352, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, listaPercentagens) 'Módulo de Literacia Informacional e Tecnológica

                CriaMatrizEDistribuicaoCurricular(352, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, listaPercentagens) 'Módulo de Estudos de Cidadania
                CriaMatrizEDistribuicaoCurricular(352, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Aprender com Autonomia
                CriaMatrizEDistribuicaoCurricular(352, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Empregabilidade e Empreendedorismo

                'Ciências Aplicadas
                CriaMatrizEDistribuicaoCurricular(352, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listaPercentagens) 'Módulo de Preservação do Património ou outro equivalente para esta oferta 
                CriaMatrizEDistribuicaoCurricular(352, 67, 0, "Cientifica", "Ciências Aplicadas", 21, listaPercentagens) 'Módulo de Organização da Actividade ou outro equivalente para esta oferta

                'Disciplinas Profissionais - Tecnológica
                'Carga horária mínima de 700 horas
                CriaMatrizEDistribuicaoCurricular(352, 509, 0, "Tecnológica", "Tecnologias Específicas", 350, listaPercentagens) 'D509 - Técnicas Simples de Pintura de Azulejo 
                CriaMatrizEDistribuicaoCurricular(352, 510, 0, "Tecnológica", "Tecnologias Específicas", 330, listaPercentagens) 'D510 - Projecto e Pintura de Painéis de Azulejo 
                CriaMatrizEDistribuicaoCurricular(352, 511, 0, "Tecnológica", "Tecnologias Específicas", 160, listaPercentagens) 'D511 - Técnicas de Acabamento em Azulejo 
            End If


            'Artesão/ã Pintor/a de Azulejo - Nível IV - FK_Curso = 353 (12.º Ano)
            'Artesãoã Pintorã de Azulejo - Nível 4 | Técnicoã Especialistaã Pintorã de Azulejo - Nível 4
            'http://www.catalogo.anqep.gov.pt/QualificationProcesses/Details/0x784lrs357x5

            If CriaCurriculosCEF("Pintura de Azulejo", "Artesão/ã Pintor/a de Azulejo", 2, 353, 27, 215308, 2, 0) Then
                Dim listaPercentagens As New List(Of Double)

                'Sem Disciplinas de Opção
                'Usar o duplicado, de modo a que a nota interna de Língua Portuguesa seja igual para o 10º e 11º ano.
                CriaMatrizEDistribuicaoCurricular(353, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaPercentagens) '(CursoID, Disciplina, FK_AreaDisciplinaModuloExterno, Area , AreaDisciplina, NumeroHoras, listPercentagens)

                'Módulos CEF Base
                CriaMatrizEDistribuicaoCurricular(353, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Português
                CriaMatrizEDistribuicaoCurricular(353, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Inglês
                CriaMatrizEDistribuicaoCurricular(353, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Espanhol
                CriaMatrizEDistribuicaoCurricular(353, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaPercentagens) 'Módulo de Francês
                CriaMatrizEDistribuicaoCurricular(353, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, listaPercentagens)
                CriaMatrizEDistribuicaoCurricular(353, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, listaPercentagens) 'Módulo de Literacia Informacional e Tecnológica
                CriaMatrizEDistribuicaoCurricular(353, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaPercentagens) 'Módulo de Aprender com Autonomia
                CriaMatrizEDistribuicaoCurricular(353, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, listaPercentagens) 'Módulo de Empregabilidade e Empreendedorismo

                'Ciências Aplicadas
                CriaMatrizEDistribuicaoCurricular(353, 69, 0, "Cientifica", "Ciências Aplicadas", 45, listaPercentagens) 'Módulo de Matemática Aplicada 
                CriaMatrizEDistribuicaoCurricular(353, 259, 0, "Cientifica", "Ciências Aplicadas", 45, listaPercentagens) 'Módulo de Ciências Experimentais

                'Disciplinas Profissionais - Tecnológica
                'Carga horária mínima de 700 horas
                CriaMatrizEDistribuicaoCurricular(353, 509, 0, "Tecnológica", "Tecnologias Específicas", 350, listaPercentagens) 'D509 - Técnicas Simples de Pintura de Azulejo 
                CriaMatrizEDistribuicaoCurricular(353, 510, 0, "Tecnológica", "Tecnologias Específicas", 330, listaPercentagens) 'D510 - Projecto e Pintura de Painéis de Azulejo 
                CriaMatrizEDistribuicaoCurricular(353, 511, 0, "Tecnológica", "Tecnologias Específicas", 160, listaPercentagens) 'D511 - Técnicas de Acabamento em Azulejo 
            End If

        End Sub

        Private Sub Actualiza_2013_04_24_11_20_00(ByVal versao As String)
            'Associar as disciplinas às cadeiras do ensino básico para o ano lectivo 2012/2013
            Dim dicAno2012 As New Dictionary(Of Integer, String)
            ' Subject ids map to different codes depending on the call. Here 1680 is B401, while
            ' the call with 3 maps it to B601.
            dicAno2012(1680) = "B401" ' Ciências Naturais
            dicAno2012(50) = "B412" ' Inglês
            dicAno2012(60) = "B413" ' Expressão Visual e Plástica
            dicAno2012(70) = "B415" ' Música
            dicAno2012(80) = "B418" ' E.M.R.C.
            dicAno2012(90) = "B420" ' Consumidor Instruído
            dicAno2012(100) = "B421" ' Tutoria
            dicAno2012(3800) = "B422" ' Projecto Prevenção e Segurança Rodoviária
            dicAno2012(120) = "B423" ' T.I.C. / Educação Tecnológica

            PreencheDisciplinasENEB(2, 2012, dicAno2012, versao)
        End Sub

        Private Sub Actualiza_2013_04_26_15_55_00(ByVal versao As String)
            CriaCampo("FK_Disciplina", "D_RegistoExames1Ciclo", "INT")
            CriaCampo("AlunoExterno", "D_RegistoExames1Ciclo", "BIT")
            CriaCampo("NotaExame", "D_RegistoExames1Ciclo", "VARCHAR(50)")
            ' After this, exam rows no longer store a level. The merge in the next step writes 2
            ' for every row copied from this table.
            EliminaCampo("FK_NivelEnsino", "D_RegistoExames1Ciclo")

            ' Only rows whose FK_Disciplina is still NULL get the defaults 0, 0 and ''. Once every
            ' row has a FK_Disciplina, a rerun changes nothing.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE D_RegistoExames1Ciclo SET FK_Disciplina = 0, AlunoExterno = 0, NotaExame = '', ModifiedBy = '" & By(versao) & "', ModifiedOn = GETDATE() WHERE FK_Disciplina IS NULL", SQL.EmptyParam)
        End Sub

        Private Sub Actualiza_2013_05_06_10_46_00(ByVal versao As String)
            CriaCampo("NotaExame2Fase", "D_RegistoExames1Ciclo", "VARCHAR(50)")
            ' The second-phase grade is text on the first-cycle table but INT on the target, which
            ' is why the merge casts it.
            CriaCampo("NotaExame2Fase", "D_RegistoExames2_3Ciclo", "INT")

            ' The source table is dropped at the end of this step, so a rerun stops here and
            ' copies nothing twice. The two CriaCampo calls above still run on every pass.
            If Not VerificaExisteTabela("D_RegistoExames1Ciclo", "") Then Return

            'inserir todos os alunos que tiveram exames de 1 ciclo
            SQL.X(SubsonicProviderHelpers.Basico, "INSERT INTO D_RegistoExames2_3Ciclo (FK_Escola, AnoLectivo, FK_NivelEnsino, FK_Disciplina, AlunoExterno, FK_Aluno, DataExame, CreatedOn, CreatedBy, FK_NotaExame, NotaExame2Fase) SELECT FK_Escola, AnoLectivo, 2, FK_Disciplina, AlunoExterno, FK_Aluno, DataExame, GETDATE(), '" & By(versao) & "', CASE WHEN (ISNUMERIC(NotaExame) = 0) THEN 0 ELSE CAST(NotaExame AS INT) END, CASE WHEN (ISNUMERIC(NotaExame2Fase) = 0) THEN 0 ELSE CAST(NotaExame2Fase AS INT) END FROM D_RegistoExames1Ciclo", SQL.EmptyParam)
            ' The copy above still names FK_NotaExame and D_RegistoExames2_3Ciclo, so it has to
            ' run before these renames. ISNUMERIC returns 0 for NULL and for empty text, so a
            ' missing or non-numeric grade is stored as 0. FK_NivelEnsino is written as 2 because
            ' the previous step dropped that column from the source table.
            AlteraNomeCampoNaTabela("D_RegistoExames2_3Ciclo", "FK_NotaExame", "NotaExame1Fase")
            AlteraNomeTabela("D_RegistoExames2_3Ciclo", "D_RegistoExames")
            ' The source is dropped only after its rows are copied and the target is renamed. From
            ' here on the data lives in D_RegistoExames, with the first-phase grade in
            ' NotaExame1Fase.
            EliminaTabela("D_RegistoExames1Ciclo")
        End Sub

        Private Sub Actualiza_2013_05_16_18_20_00(ByVal versao As String)
            ' Sumários and professor activities are read through Basico and the timetable through
            ' Ident, so the three sets are matched row by row in memory rather than in one query.
            ' The date window on sumários and on the timetable and AnoLectivo = 2012 describe the
            ' same school year, so they must be changed together.
            Dim dtAula As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT PK_SumarioActividadeNaoLectiva, FK_Professor, FK_ActividadeNaoLectiva, DataSumario, HoraInicio FROM P_SumariosActividadesNaoLectivas JOIN P_ProfessorActividadesNaoLectivas ON FK_ProfessorActividadeNaoLectiva = PK_ProfessorActividadeNaoLectiva WHERE DataSumario BETWEEN '20120901' AND '20130831'", SQL.EmptyParam)
            Dim dtActividadeNaoLectivaProfessor As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT PK_ProfessorActividadeNaoLectiva, FK_Professor, FK_ActividadeNaoLectiva, FK_Turma FROM P_ProfessorActividadesNaoLectivas WHERE AnoLectivo = 2012", SQL.EmptyParam)
            Dim dtHorario As DataTable = SQL.Q(SubsonicProviderHelpers.Ident, "SELECT FK_ActividadeNaoLectiva, FK_Professor, FK_Turma, Dia, HoraInicio FROM H_Horario WHERE Dia BETWEEN '20120901' AND '20130831' AND FK_ActividadeNaoLectiva > 0", SQL.EmptyParam)

            For Each sumarioActividadeNaoLectivaRow As DataRow In dtAula.Rows
                Dim sumarioActividadeNaoLectivaID As Integer = DataRows.Try(sumarioActividadeNaoLectivaRow, "PK_SumarioActividadeNaoLectiva", 0)
                Dim professorId As Integer = DataRows.Try(sumarioActividadeNaoLectivaRow, "FK_Professor", 0)
                Dim actividadeNaoLectivaID As Integer = DataRows.Try(sumarioActividadeNaoLectivaRow, "FK_ActividadeNaoLectiva", 0)
                Dim dia As DateTime = DataRows.Try(Of DateTime)(sumarioActividadeNaoLectivaRow, "DataSumario", New DateTime(1900, 1, 1))
                Dim horaInicio As String = DataRows.Try(sumarioActividadeNaoLectivaRow, "HoraInicio")

                ' A sumário matches a timetable slot on activity, teacher and start time here,
                ' then on day below. HoraInicio is compared as text, so both tables must use the
                ' same format.
                Dim horariosActividade As DataRow() = dtHorario.Select("FK_ActividadeNaoLectiva = {0} AND FK_Professor = {1} AND HoraInicio = '{2}'".FormatWith(actividadeNaoLectivaID, professorId, horaInicio))
                Dim horario = horariosActividade.Where(Function(horarioRow) DataRows.Try(Of DateTime)(horarioRow, "Dia", New DateTime(1900, 1, 1)) = dia)
                ' A sumário with no matching slot keeps its current
                ' FK_ProfessorActividadeNaoLectiva.
                If horario.Count = 0 Then
                    Continue For
                End If

                ' When several slots match, only the first slot's FK_Turma is used. A slot without
                ' FK_Turma reads as 0 and so matches only professor-activity rows whose FK_Turma
                ' is 0.
                Dim horarioActividadeNaoLectivaProfessor As DataRow() = dtActividadeNaoLectivaProfessor.Select("FK_ActividadeNaoLectiva = {0} AND FK_Professor = {1} AND FK_Turma = {2}".FormatWith(actividadeNaoLectivaID, professorId, DataRows.Try(horario.First, "FK_Turma", 0)))
                ' If there is no 2012 professor-activity row for that activity, teacher and class,
                ' the sumário is left unchanged.
                If horarioActividadeNaoLectivaProfessor.Count = 0 Then
                    Continue For
                End If

                ' Relinks the sumário to the professor-activity row of the class found in the
                ' timetable. If several rows match, the first one wins.
                SQL.X(SubsonicProviderHelpers.Basico, "UPDATE P_SumariosActividadesNaoLectivas SET FK_ProfessorActividadeNaoLectiva = {0}, ModifiedBy = '{1}', ModifiedOn = GETDATE() WHERE PK_SumarioActividadeNaoLectiva = {2}".FormatWith(DataRows.Try(horarioActividadeNaoLectivaProfessor.First, "PK_ProfessorActividadeNaoLectiva", 0), By(versao), sumarioActividadeNaoLectivaID), SQL.EmptyParam)
            Next

            dtAula.Dispose()
            dtActividadeNaoLectivaProfessor.Dispose()
            dtHorario.Dispose()
        End Sub

        Private Sub Actualiza_2013_05_29_19_05_00(ByVal versao As String)
            ' Associar as disciplinas às cadeiras do ensino básico para o ano lectivo 2012/2013
            Dim dicAno2012 As New Dictionary(Of Integer, String)

            ' Keys are subject ids and values are exam codes. Several ids may share one code, as
            ' 40 and 1680 do here, but a key assigned twice keeps only its last code.
            dicAno2012(40) = "B601" 'Português
            dicAno2012(1680) = "B601" 'Português
            dicAno2012(1621) = "B607" 'Geografia
            dicAno2012(1421) = "B608" 'História
            dicAno2012(1321) = "B609" 'Filosofia
            dicAno2012(1622) = "B607" 'Geografia
            dicAno2012(1422) = "B608" 'História
            dicAno2012(1322) = "B609" 'Filosofia
            dicAno2012(1625) = "B607" 'Geografia
            dicAno2012(1425) = "B608" 'História
            dicAno2012(1325) = "B609" 'Filosofia
            dicAno2012(1623) = "B607" 'Geografia
            dicAno2012(1423) = "B608" 'História
            dicAno2012(1323) = "B609" 'Filosofia
            dicAno2012(1624) = "B607" 'Geografia
            dicAno2012(1424) = "B608" 'História
            dicAno2012(1324) = "B609" 'Filosofia
            dicAno2012(1626) = "B607" 'Geografia
            dicAno2012(1426) = "B608" 'História
            dicAno2012(1326) = "B609" 'Filosofia
            dicAno2012(360) = "B610" 'Matemática
            dicAno2012(50) = "B612" 'Inglês
            dicAno2012(310) = "B613" 'Ciências Naturais
            dicAno2012(330) = "B615" 'Educação Física
            dicAno2012(340) = "B617" 'Educação Musical
            dicAno2012(190) = "B616" 'Educação Visual e Tecnológica
            dicAno2012(200) = "B618" 'Tecnologias da Informação e da Comunicação
            dicAno2012(3810) = "B621" 'Oferta Complementar
            dicAno2012(120) = "B623" 'Área de Projecto

            PreencheDisciplinasENEB(3, 2012, dicAno2012, versao)

            ' This is a fresh dictionary for the second call because the same ids map to other
            ' codes there. For example, 310 is B613 above and B913 here.
            Dim dicAno2012_ = New Dictionary(Of Integer, String)

            dicAno2012_(40) = "B901" 'Português
            dicAno2012_(1680) = "B901" 'Português
            dicAno2012_(1622) = "B903" 'Geografia
            dicAno2012_(1422) = "B904" 'História
            dicAno2012_(1322) = "B905" 'Filosofia
            dicAno2012_(1524) = "B906" 'Físico Química
            dicAno2012_(1624) = "B907" 'Geografia
            dicAno2012_(1424) = "B908" 'História
            dicAno2012_(1324) = "B909" 'Filosofia
            dicAno2012_(290) = "B910" 'Matemática
            dicAno2012_(300) = "B911" 'Inglês
            dicAno2012_(50) = "B912" 'Francês
            dicAno2012_(310) = "B913" 'Biologia
            dicAno2012_(320) = "B914" 'Física
            dicAno2012_(330) = "B915" 'Educação Física
            dicAno2012_(710) = "B919" 'Área de Projecto
            dicAno2012_(200) = "B918" 'Estudo Acompanhado
            dicAno2012_(120) = "B923" 'Informática

            PreencheDisciplinasENEB(4, 2012, dicAno2012_, versao)
        End Sub

        Private Sub Actualiza_2013_06_06_16_35_00(ByVal versao As String)
            Dim dicColunas As New Dictionary(Of String, String) From {
                {"AnoLectivo", "INT"},
                {"FK_NivelEnsino", "INT"},
                {"Nota", "VARCHAR(50)"},
                {"NotaENE", "VARCHAR(50)"}
            }
            ' Equivalences are seeded only when CriaTabela returns True. A run where it returns
            ' False inserts nothing, which keeps a rerun from duplicating rows.
            If Not CriaTabela("C_EquivalenciaNotasENE", dicColunas) Then Return

            ' DISTINCT drops repeats of a grade within a level, so each year, level and grade is
            ' inserted once.
            Using dtNotas As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT DISTINCT Valor, FK_NivelEnsino FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN D_AvaliacaoQualitativaNivelEnsino ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_TabelaAvaliacaoQuantitativaQualitativa WHERE FK_TipoAvaliacao = 5 AND Activo <> 0 AND FK_NivelEnsino IN (2, 3, 4)", SQL.EmptyParam)
                For ano As Integer = 2011 To 2012
                    For Each notaRow As DataRow In dtNotas.Rows
                        Dim nivelEnsinoID As Integer = DataRows.Try(notaRow, "FK_NivelEnsino", 0)
                        ' Level 2 gets no 2011 rows, only 2012 rows.
                        If (ano = 2011) AndAlso (nivelEnsinoID = 2) Then
                            Continue For
                        End If

                        Dim nota As String = DataRows.Try(notaRow, "Valor")
                        Dim notaENE As String = nota

                        ' Only 2011 grades at levels 3 and 4 differ, where "B" maps to "SB". Every
                        ' other grade maps to itself. For example, (2012, 3, "B") gives "B", but
                        ' (2011, 3, "B") gives "SB".
                        If (ano = 2011) AndAlso (nivelEnsinoID <> 2) AndAlso (nota = "B") Then
                            notaENE = "SB"
                        End If

                        ' A NULL Valor is stored as empty text. Quotes are doubled because both
                        ' values are placed inside SQL literals.
                        SQL.X(SubsonicProviderHelpers.Basico, "INSERT INTO C_EquivalenciaNotasENE (AnoLectivo, FK_NivelEnsino, Nota, NotaENE, CreatedBy, CreatedOn) VALUES ({0}, {1}, '{2}', '{3}', '{4}', GETDATE())".FormatWith(ano, nivelEnsinoID, If(nota, "").Replace("'", "''"), If(notaENE, "").Replace("'", "''"), By(versao)), SQL.EmptyParam)
                    Next
                Next

            End Using
        End Sub

        Private Sub Actualiza_2013_06_12_16_25_00()
            CriaCampo("Certificacao", "C_BotoesImpressaoVisiveis", "VARCHAR(250)")
        End Sub

        Private Sub Actualiza_2013_06_14_20_00_00(ByVal versao As String)
            CriaCampo("NumeroMaximoMinutosParaFazerSumarioPelaPontualidade", "C_ConfiguracaoSumarioTurma", "INT")

            ' MAX reduces all configuration rows to the largest limit, and that single value then
            ' seeds every class configuration.
            Dim numeroMaximoMinutosParaFazerSumarioPelaPontualidade As Integer = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT MAX(NumeroMaximoMinutosParaFazerSumario) FROM D_Configuracao", SQL.EmptyParam).FirstCell(Of Integer)(0)
            ' Only rows still NULL are filled, so values already set survive a rerun.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE C_ConfiguracaoSumarioTurma SET NumeroMaximoMinutosParaFazerSumarioPelaPontualidade = " & numeroMaximoMinutosParaFazerSumarioPelaPontualidade & ", ModifiedBy = '" & By(versao) & "', ModifiedOn = GETDATE() WHERE NumeroMaximoMinutosParaFazerSumarioPelaPontualidade IS NULL", SQL.EmptyParam)
        End Sub

        Private Sub Actualiza_2013_06_17_19_20_00()
            Try
                ' Both statements create an index with the same name. The first keeps DataFalta as
                ' the only key and carries the other four columns as included columns. If it
                ' fails, the second makes all five columns keys. If an index with this name
                ' already exists, both statements fail and the second error reaches the caller.
                SQL.X(SubsonicProviderHelpers.Basico, "CREATE NONCLUSTERED INDEX Idx_M_MatriculaFalta_FK_TipoFalta_FK_LinhaMatricula_HoraInicio_HoraTermo ON M_MatriculaFalta (DataFalta) INCLUDE (FK_TipoFalta, FK_LinhaMatricula, HoraInicio, HoraTermo)", SQL.EmptyParam)
            Catch
                SQL.X(SubsonicProviderHelpers.Basico, "CREATE NONCLUSTERED INDEX Idx_M_MatriculaFalta_FK_TipoFalta_FK_LinhaMatricula_HoraInicio_HoraTermo ON M_MatriculaFalta (DataFalta ASC, FK_TipoFalta ASC, FK_LinhaMatricula ASC, HoraInicio ASC, HoraTermo ASC)", SQL.EmptyParam)
            End Try
        End Sub

        Private Sub Actualiza_2013_06_20_15_40_00(ByVal versao As String)
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE M_AdicaoCurriculoAluno SET FK_SituacaoMatricula = 1, DataSituacao = NULL, ModifiedBy = '" & By(versao) & "', ModifiedOn = GETDATE() WHERE FK_SituacaoMatricula = 6", SQL.EmptyParam)
            CorrigeIdCursoAntigoRenovacaoMatricula()
            CopiaDisciplinasDisponiveisCursoAntigoParaNovo()
        End Sub


        Private Sub Actualiza_2013_06_21_11_30_00()
            ' These columns are added as nullable, so existing rows read NULL until they are set.
            CriaCampo("Uso7AnoComp", "C_DisciplinasOfertaEscola", "BIT NULL")
            CriaCampo("Uso8AnoComp", "C_DisciplinasOfertaEscola", "BIT NULL")
            CriaCampo("Uso9AnoComp", "C_DisciplinasOfertaEscola", "BIT NULL")
            CriaCampo("IdOfertaComplementar", "M_RenovacaoMatricula", "INT NULL")
        End Sub

        Private Sub Actualiza_2013_06_24_16_00_00()
            CriaNovoTipoUtilizadorPrograma("Município")
        End Sub

        Private Sub Actualiza_2013_06_27_27_00_00()
            ' The audit columns are nullable, so rows that existed before this step keep NULL in
            ' all four.
            CriaCampo("CreatedBy", "M_LinhaMatriculaNotasSecundario", "VARCHAR(50) NULL")
            CriaCampo("CreatedOn", "M_LinhaMatriculaNotasSecundario", "DATETIME NULL")
            CriaCampo("ModifiedBy", "M_LinhaMatriculaNotasSecundario", "VARCHAR(50) NULL")
            CriaCampo("ModifiedOn", "M_LinhaMatriculaNotasSecundario", "DATETIME NULL")
        End Sub

        Private Sub Actualiza_2013_07_08_12_40_00()
            Dim dicColunas As New Dictionary(Of String, String) From {
                {"FK_Utilizador", "INT"},
                {"EncerrarAnoLectivo", "BIT"}
            }

            CriaTabela("C_PermissaoUtilizador", dicColunas)
        End Sub

        Private Sub Actualiza_2013_07_08_18_00_00(ByVal versao As String)
            ' The school code is backfilled only when CriaCampo returns True, so a rerun does not
            ' overwrite existing values. The UPDATE has no WHERE clause. Every row gets the code
            ' from the first D_Escola row read through Ident, or empty text when that read yields
            ' nothing.
            If CriaCampo("CodigoEscola", "M_MatriculaDecLei357", "VARCHAR(50)") Then
                Using dtEscola As DataTable = SQL.Q(SubsonicProviderHelpers.Ident, "SELECT CodigoEscola FROM D_Escola", SQL.EmptyParam)
                    SQL.X(SubsonicProviderHelpers.Basico, "UPDATE M_MatriculaDecLei357 SET CodigoEscola = '{0}', ModifiedOn = GETDATE(), ModifiedBy = '{1}'".FormatWith(If(dtEscola.FirstCell(Of String)(""), "").Replace("'", "''"), By(versao)), SQL.EmptyParam)
                End Using
            End If
        End Sub

    End Class

End Namespace
