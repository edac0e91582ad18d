' Schema and data updates for the basic-education database, written as private Boolean functions
' of the partial ActualizacaoService class. Each function wraps its work in Try/Catch, writes a
' failure to EscreveLogErro with its own code and returns False, and otherwise returns True. The
' work is done through helpers of the same class (CriaNovasDisciplinas, CriaCurriculosCEF,
' CriaMatrizEDistribuicaoCurricular, CriaTabela, CriaCampo, EliminaCampo, EliminaTabela), together
' with raw SQL run on the Basico provider. Order matters inside several functions: disciplines are
' created before the curriculum rows that reference their ids, and in M_MatriculaFalta old key
' values are copied before their columns are dropped.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.DALENSINOBASICO
Imports LorroTix.DALBASE
Imports InovarMais.Core
Imports InovarMais.Avaliacoes

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Adds disciplines 359 to 363, then three curricula for one course (ids 238, 239 and 240
        ''' for levels 23, 24 and 25), each with its own matrix rows, and finally links qualitative
        ''' assessment tables to levels 23 to 25. An exception at any point skips everything after
        ''' it, and the steps that already ran are not undone here.
        ''' </summary>
        Private Function Actualiza_2011_09_01_17_35_00() As Boolean
            Try
                'A inserção de novas disciplinas afectas a Cursos de Educação Formação
                CriaNovasDisciplinas(359, "Economia", "Eco.", "E", 1)
                ' These explicit ids are the same values passed as the second argument of the
                ' matrix calls below, so all five creations must happen before any curriculum
                ' block runs; all five pass 1 as the last argument.
                CriaNovasDisciplinas(360, "Concepção, Planeamento e Promoção de Eventos", "C.P.P.E.", "CPPE", 1)
                CriaNovasDisciplinas(361, "Planeamento e Afectação de Recursos", "P.A.R.", "PAR", 1)
                CriaNovasDisciplinas(362, "Implementação e Gestão", "I.G.", "IG", 1)
                CriaNovasDisciplinas(363, "Acompanhamento e Avaliação", "A.A.", "AA", 1)

                ' Matrix rows are written only when CriaCurriculosCEF returns True. On False this
                ' block is skipped and the method moves on to the next curriculum. The fourth
                ' argument (238) is repeated as the first argument of every matrix call inside,
                ' and the fifth (23) falls in the 23 to 25 range that the loop at the end of the
                ' method covers.
                If CriaCurriculosCEF("Técnicas de Organização de Eventos", "Técnico/a de Organização de Eventos", 5, 238, 23, 342301, 2, 0) Then
                    ' Each curriculum block declares its own list and passes it to every one of
                    ' its matrix calls, so ids gathered for 238 never mix with those of 239 or
                    ' 240. This method does not read the list afterwards.
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    ' Arguments: curriculum id, discipline id, a third id, component, area and a
                    ' numeric value. The third id is 21 only for disciplines 13 to 16 and 0 for
                    ' every other row in this method.
                    CriaMatrizEDistribuicaoCurricular(238, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 65, 0, "Cientifica", "Ciências Aplicadas", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 359, 0, "Cientifica", "Ciências Aplicadas", 96, lstOfertaCurricularIds)
                    ' The four Tecnológica rows carry the same values (315, 330, 300, 210) in all
                    ' three curricula. Only the Sociocultural and Cientifica rows differ between
                    ' 238, 239 and 240.
                    CriaMatrizEDistribuicaoCurricular(238, 360, 0, "Tecnológica", "Tecnologias Específicas", 315, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 361, 0, "Tecnológica", "Tecnologias Específicas", 330, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 362, 0, "Tecnológica", "Tecnologias Específicas", 300, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(238, 363, 0, "Tecnológica", "Tecnologias Específicas", 210, lstOfertaCurricularIds)
                End If

                ' Same course names as 238, but with id 239 and level 24. This variant has no rows
                ' for disciplines 13 to 16 or 71, and it uses discipline 70 instead of 65 under
                ' Ciências Aplicadas.
                If CriaCurriculosCEF("Técnicas de Organização de Eventos", "Técnico/a de Organização de Eventos", 5, 239, 24, 342301, 2, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(239, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 340, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 70, 0, "Cientifica", "Ciências Aplicadas", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 359, 0, "Cientifica", "Ciências Aplicadas", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 360, 0, "Tecnológica", "Tecnologias Específicas", 315, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 361, 0, "Tecnológica", "Tecnologias Específicas", 330, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 362, 0, "Tecnológica", "Tecnologias Específicas", 300, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(239, 363, 0, "Tecnológica", "Tecnologias Específicas", 210, lstOfertaCurricularIds)
                End If

                ' Id 240 for level 25 has the same discipline set as 238, with different values;
                ' for example, discipline 359 gets 45 here and 96 in 238.
                If CriaCurriculosCEF("Técnicas de Organização de Eventos", "Técnico/a de Organização de Eventos", 5, 240, 25, 342301, 2, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(240, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 340, 0, "Sociocultural", "Cidadania e Sociedade", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 71, 0, "Sociocultural", "Cidadania e Sociedade", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 65, 0, "Cientifica", "Ciências Aplicadas", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 359, 0, "Cientifica", "Ciências Aplicadas", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 360, 0, "Tecnológica", "Tecnologias Específicas", 315, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 361, 0, "Tecnológica", "Tecnologias Específicas", 330, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 362, 0, "Tecnológica", "Tecnologias Específicas", 300, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(240, 363, 0, "Tecnológica", "Tecnologias Específicas", 210, lstOfertaCurricularIds)
                End If


                'Caso não exista associação de melhor trabalho a cada Nivel de Ensino 
                '(Um novo nivel de ensino não cria automaticamente, a nao ser que seja nivel de ensino igual a 0) 
                'associa automáticamente o melhor trabalho
                For i As Integer = 23 To 25
                    ' The loop counter is concatenated into the SQL as a plain integer, so it
                    ' checks levels 23, 24 and 25 in turn for any existing link row.
                    Dim data1 As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT * FROM D_AvaliacaoQualitativaNivelEnsino " &
                                                                                       "WHERE FK_NivelEnsino =" & i)

                    ' Links are inserted only when a level has no row at all. In that case every
                    ' D_TabelaAvaliacaoQuantitativaQualitativa row with FK_TipoAvaliacao = 2 is
                    ' copied as a link for the level, stamped with GETDATE() and
                    ' INOVAR-TRUNCATURA. For example, if four type-2 rows exist and level 24 has
                    ' none, four rows are inserted for level 24. A level that already has even one
                    ' link is left as it is, so running the step again adds no duplicates.
                    If data1.Tables(0).Rows.Count = 0 Then
                        ExecuteSQL(SubsonicProviderHelpers.Basico, _
                                    "INSERT INTO D_AvaliacaoQualitativaNivelEnsino " &
                                    "(FK_NivelEnsino, FK_TabelaAvaliacaoQuantitativaQualitativa, CreatedOn, CreatedBy) " &
                                    "SELECT " & i & ", PK_TabelaAvaliacaoQuantitativaQualitativa, GETDATE(), 'INOVAR-TRUNCATURA' FROM D_TabelaAvaliacaoQuantitativaQualitativa " &
                                    "WHERE FK_TipoAvaliacao = 2", 0)
                    Else
                        'seguir
                    End If
                Next

            Catch ex As Exception
                ' The codes 2010.109 to 2010.116 give each function in this file its own
                ' identifier. Only the exception message is logged, and the function reports
                ' failure through its return value instead of rethrowing.
                EscreveLogErro("2010.109", ex.Message)
                Return False
            End Try
            ' Reached only when the whole Try body ran without an exception. A CriaCurriculosCEF
            ' call that returned False still counts as success.
            Return True
        End Function

        ''' <summary>
        ''' Delegates the whole change to CriaTabela, which receives only the table name; the
        ''' table's layout is decided by that helper.
        ''' </summary>
        Private Function Actualiza_2011_09_05_16_32_00() As Boolean
            Try

                CriaTabela("M_TurmaAgrupadaParaMISI")

            Catch ex As Exception
                ' Any exception from CriaTabela is logged under 2010.110 and turned into a False
                ' result.
                EscreveLogErro("2010.110", ex.Message)
                Return False
            End Try
            Return True
        End Function


        ''' <summary>
        ''' Adds columns to M_EquipaPedagogicaActas and M_Matricula, creates five tables, adds
        ''' disciplines 364 to 366, and then builds four Soldador/a curricula (ids 241 to 244 for
        ''' levels 14 to 17) with their matrix rows.
        ''' </summary>
        Private Function Actualiza_2011_09_07_12_35_00() As Boolean
            Try

                ' The third argument is the SQL column type, given as text, so INT, BIT, DATETIME
                ' and FLOAT here go straight into the column definition.
                CriaCampo("FK_Sala", "M_EquipaPedagogicaActas", "INT")
                ' FK_TipoContratoME is added here, and the 2011_09_08 function later drops
                ' FK_ContratoME from the same table.
                CriaCampo("FK_TipoContratoME", "M_Matricula", "INT")

                CriaCampo("EncaminhadoOrganismoEstatal", "M_Matricula", "BIT")
                CriaCampo("EncaminhadoEncEdc", "M_Matricula", "BIT")
                CriaCampo("EncaminhadoInicio", "M_Matricula", "DATETIME")
                CriaCampo("EncaminhadoValidade", "M_Matricula", "DATETIME")

                CriaCampo("CapitacaoAgregadoFamiliar", "M_Matricula", "FLOAT")


                ' The five MISI tables are created one after another by name; a failure on one of
                ' them skips the later ones and everything below.
                CriaTabela("D_EscolaCaracterizacaoMISI")
                CriaTabela("D_EscolaContratoMISI")
                CriaTabela("D_EscolaAutonomiaMISI")
                CriaTabela("D_EscolaParalelismoMISI")

                CriaTabela("D_EscolaEntidadeElementosMISI")

                ' Disciplines 364 to 366 must exist before the Tecnológica rows below, which
                ' reference them in all four curricula.
                CriaNovasDisciplinas(364, "Preparação, Montagem e Soldadura de Elementos Simples de Estruturas Metálicas", "P.M.S.E.S.E.M.", "PMSESEM", 1)
                CriaNovasDisciplinas(365, "Montagem e Soldadura EAM", "M.S.EAM", "MSEAM", 1)
                CriaNovasDisciplinas(366, "Montagem e Soldadura MAG/FF", "M.S.MAF/FF", "MSMAFFF", 1)

                ' Curricula 241 to 244 share every argument except the id and the level (14 to
                ' 17). Here the course-code argument is 521313, the seventh argument is 1 and the
                ' eighth is 0.
                If CriaCurriculosCEF("Metalurgia e Metalomecânica", "Soldador/a", 11, 241, 14, 521313, 1, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(241, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, lstOfertaCurricularIds)
                    ' In 241 and 242 the second Ciências Aplicadas row uses discipline 66, while
                    ' 243 and 244 use discipline 32.
                    CriaMatrizEDistribuicaoCurricular(241, 65, 0, "Cientifica", "Ciências Aplicadas", 190, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 66, 0, "Cientifica", "Ciências Aplicadas", 98, lstOfertaCurricularIds)
                    ' The three Tecnológica rows carry 714, 466 and 356 in every Soldador/a
                    ' curriculum. Only the other rows vary by level.
                    CriaMatrizEDistribuicaoCurricular(241, 364, 0, "Tecnológica", "Tecnologias Específicas", 714, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 365, 0, "Tecnológica", "Tecnologias Específicas", 466, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(241, 366, 0, "Tecnológica", "Tecnologias Específicas", 356, lstOfertaCurricularIds)
                End If

                ' Id 242 for level 15 keeps the discipline set of 241, but most values are lower,
                ' for example 90 instead of 288 for discipline 4.
                If CriaCurriculosCEF("Metalurgia e Metalomecânica", "Soldador/a", 11, 242, 15, 521313, 1, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(242, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 65, 0, "Cientifica", "Ciências Aplicadas", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 66, 0, "Cientifica", "Ciências Aplicadas", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 364, 0, "Tecnológica", "Tecnologias Específicas", 714, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 365, 0, "Tecnológica", "Tecnologias Específicas", 466, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(242, 366, 0, "Tecnológica", "Tecnologias Específicas", 356, lstOfertaCurricularIds)
                End If

                ' Id 243 for level 16 swaps discipline 66 for 32 (value 123). It has the highest
                ' Línguas values of the four curricula, 192 for disciplines 4 and 13 to 16.
                If CriaCurriculosCEF("Metalurgia e Metalomecânica", "Soldador/a", 11, 243, 16, 521313, 1, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(243, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 65, 0, "Cientifica", "Ciências Aplicadas", 210, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 32, 0, "Cientifica", "Ciências Aplicadas", 123, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 364, 0, "Tecnológica", "Tecnologias Específicas", 714, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 365, 0, "Tecnológica", "Tecnologias Específicas", 466, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(243, 366, 0, "Tecnológica", "Tecnologias Específicas", 356, lstOfertaCurricularIds)
                End If

                ' Id 244 for level 17 uses the same disciplines as 243, with the smallest values,
                ' for example 21 for disciplines 71, 72 and 32.
                If CriaCurriculosCEF("Metalurgia e Metalomecânica", "Soldador/a", 11, 244, 17, 521313, 1, 0) Then
                    Dim lstOfertaCurricularIds As New List(Of Double)
                    CriaMatrizEDistribuicaoCurricular(244, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 65, 0, "Cientifica", "Ciências Aplicadas", 45, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 32, 0, "Cientifica", "Ciências Aplicadas", 21, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 364, 0, "Tecnológica", "Tecnologias Específicas", 714, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 365, 0, "Tecnológica", "Tecnologias Específicas", 466, lstOfertaCurricularIds)
                    CriaMatrizEDistribuicaoCurricular(244, 366, 0, "Tecnológica", "Tecnologias Específicas", 356, lstOfertaCurricularIds)
                End If


            Catch ex As Exception
                ' A failure in any of the table, column, discipline or curriculum steps above is
                ' logged under 2010.111, and the steps after it do not run.
                EscreveLogErro("2010.111", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Removes a column and a whole table. The data held in FK_ContratoME and in
        ''' D_TotalTurmasMISI is gone once this succeeds.
        ''' </summary>
        Private Function Actualiza_2011_09_08_11_34_00() As Boolean
            Try

                EliminaCampo("FK_ContratoME", "M_Matricula")

                EliminaTabela("D_TotalTurmasMISI")

            Catch ex As Exception
                ' A failure of either drop is logged under 2010.112; if the column drop fails, the
                ' table drop is not attempted.
                EscreveLogErro("2010.112", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates P_ProfessorSumarioBlocos through CriaTabela. A failure is logged under 2010.113.
        ''' </summary>
        Private Function Actualiza_2011_09_09_11_30_00() As Boolean
            Try

                CriaTabela("P_ProfessorSumarioBlocos")

            Catch ex As Exception
                EscreveLogErro("2010.113", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates P_SumariosNaoIntegradosBlocos and drops two columns from M_AdicaoCurriculoAluno.
        ''' It then replaces the discipline-plus-enrolment key of M_MatriculaFalta with a single
        ''' FK_LinhaMatricula value, copying the data before the old columns are removed.
        ''' </summary>
        Private Function Actualiza_2011_09_12_10_10_00() As Boolean
            Try

                CriaTabela("P_SumariosNaoIntegradosBlocos")

                EliminaCampo("FK_Aluno", "M_AdicaoCurriculoAluno")
                EliminaCampo("FK_Turma", "M_AdicaoCurriculoAluno")

                'actualizar o que falta.

                If VerificaExisteCampoTabela("M_MatriculaFalta", "FK_Disciplina") AndAlso VerificaExisteCampoTabela("M_MatriculaFalta", "FK_Matricula") Then

                    ' Runs only when both old columns still exist, so running the step again after
                    ' they were dropped skips the copy. For each absence row it finds the
                    ' enrolment line whose matrix discipline (through M_OfertaTurno,
                    ' M_OfertaCurricular and C_MatrizCurricular) and enrolment match the row's
                    ' FK_Disciplina and FK_Matricula. Only rows whose FK_LinhaMatricula is NULL or
                    ' 0 are written, so values set earlier are kept.
                    ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE M_MatriculaFalta " &
                                                           "SET FK_LinhaMatricula = PK_LinhaMatricula, " & _
                                                           "ModifiedBy = 'INOVAR-TRUNCATURA', " & _
                                                           "ModifiedOn = GETDATE() " & _
                                                           "FROM M_LinhaMatricula LM " &
                                                           "JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno " &
                                                           "JOIN M_OfertaCurricular ON FK_OfertaCurricular = PK_OfertaCurricular " &
                                                           "JOIN C_MatrizCurricular M ON FK_MatrizCurricular = PK_MatrizCurricular " &
                                                           "JOIN M_MatriculaFalta MF ON M.FK_Disciplina = MF.FK_Disciplina AND LM.FK_Matricula = MF.FK_Matricula " &
                                                           "WHERE FK_LinhaMatricula IS NULL  OR FK_LinhaMatricula = 0", 0)

                End If

                ' The drops must come after the UPDATE, because the join reads these columns. They
                ' run even when the guard above was false, and any absence row that found no
                ' matching line keeps a NULL or 0 FK_LinhaMatricula.
                EliminaCampo("FK_Matricula", "M_MatriculaFalta")
                EliminaCampo("FK_Disciplina", "M_MatriculaFalta")

            Catch ex As Exception
                ' Errors from the table creation, the drops or the UPDATE are all logged under
                ' 2010.114.
                EscreveLogErro("2010.114", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Deletes enrolment lines whose FK_SituacaoMatricula is NULL, 0 or 5, limited to FK_Nivel
        ''' 14, 15 or 16. For example, a level-15 line with situation 5 is removed, and a level-15
        ''' line with situation 1 is kept. No existence check guards the statement, so each run
        ''' removes whatever matches at that moment.
        ''' </summary>
        Private Function Actualiza_2011_09_14_16_04_00() As Boolean
            Try


                ' The subquery joins M_Matricula only to filter by level. The outer DELETE then
                ' removes lines by their primary key.
                ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE FROM M_LinhaMatricula " &
                                                           "WHERE PK_LinhaMatricula IN ( SELECT PK_LinhaMatricula " &
                                                           "FROM M_Matricula " &
                                                           "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula " &
                                                           "WHERE ((M_LinhaMatricula.FK_SituacaoMatricula IS NULL) OR (M_LinhaMatricula.FK_SituacaoMatricula = 5) OR (M_LinhaMatricula.FK_SituacaoMatricula = 0)) " &
                                                           "AND FK_Nivel IN (14, 15, 16))", 0)

            Catch ex As Exception
                EscreveLogErro("2010.115", ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates M_MatriculaSecundarioExtra by name through CriaTabela, so its layout comes from
        ''' that helper.
        ''' </summary>
        Private Function Actualiza_2011_09_16_09_42_00() As Boolean
            Try

                CriaTabela("M_MatriculaSecundarioExtra")

            Catch ex As Exception
                ' Any exception is logged under 2010.116, and the function returns False without
                ' rethrowing.
                EscreveLogErro("2010.116", ex.Message)
                Return False
            End Try
            Return True
        End Function

    End Class
End Namespace
