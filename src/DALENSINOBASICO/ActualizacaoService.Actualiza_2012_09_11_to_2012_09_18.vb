' Schema and data updates for ActualizacaoService, each a private step that sends SQL text against
' ConnString.SubsonicProviderHelpers.Basico through InovarMais.Core.SQL, or calls shared helpers
' of the same partial class. One step deletes distribution rows picked out by a join. Another
' merges duplicate non-official courses into the most recently modified one: it moves or repoints
' curriculum rows, then deletes the duplicate's distributions, curriculum rows and the course
' itself, in that order. The last two steps create three subjects and a CEF curriculum, then add
' curriculum rows only when CriaCurriculosCEF returns True.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.Utils

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService
        ''' <summary>
        ''' The subquery joins each distribution to its curriculum row and that row's correspondence
        ''' entries, so a distribution is removed only when the type, year and subject filters all
        ''' match together.
        ''' </summary>
        Private Sub Actualiza_2012_09_11_19_09_00()
            InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "DELETE FROM C_DistribuicaoCurricular WHERE PK_DistribuicaoCurricular IN ( SELECT PK_DistribuicaoCurricular FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_CorrespondenciaTipoDisciplinasSecundario c ON PK_MatrizCurricular = c.Fk_MatrizCurricular WHERE Fk_TipoDisciplina IN (5, 6) AND FK_Ano IN (14, 15) AND FK_Disciplina IN (13, 14, 15, 16))", InovarMais.Core.SQL.EmptyParam)
        End Sub
        ''' <summary>
        ''' versao is used only in the ModifiedBy stamp written on repointed offers.
        ''' </summary>
        Private Sub Actualiza_2012_09_12_10_10_00(ByVal versao As String)
            CriaCampo("Regular", "M_TurmaAgrupadaParaMISI", "BIT NULL")
            CriaCampo("Profissional", "M_TurmaAgrupadaParaMISI", "BIT NULL")
            ' Each key is sent as FK_NivelEnsino and each value as Codigo_Interno, so every pair
            ' selects one group of possible duplicate courses.
            Dim cursos As New Dictionary(Of Integer, Integer)
            cursos(2) = 275
            cursos(3) = 276
            cursos(4) = 277
            For Each par As KeyValuePair(Of Integer, Integer) In cursos
                ' Only non-official courses are read, newest ModifiedOn first, so row 0 is the
                ' most recently changed course.
                Dim duplicadosDT = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Curso FROM C_Curso WHERE FK_NivelEnsino = " & par.Key & " AND Codigo_Interno = " & par.Value & " AND CursoOficial = 0 ORDER BY ModifiedOn DESC", InovarMais.Core.SQL.EmptyParam)
                ' A group with zero rows is skipped here as well.
                If duplicadosDT.Rows.Count < 2 Then
                    'Se só há um curso, não há duplicados
                    Continue For
                End If
                Dim cursoSobrevivente As Integer = duplicadosDT.Rows(0)("PK_Curso")
                ' Every row except the survivor is to be merged. Example: rows 10, 7 and 3 in that
                ' order make 10 the survivor and 7 and 3 the courses merged into it.
                Dim cursosKO = From c In duplicadosDT.Select("PK_Curso <> " & cursoSobrevivente) Select CType(c("PK_Curso"), Integer)
                For Each cursoKO As Integer In cursosKO
                    Dim matrizes As DataTable = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_MatrizCurricular, FK_Disciplina, FK_GrupoOpcaoDisciplinar FROM C_MatrizCurricular WHERE FK_Curso =@pkCursoKO ", InovarMais.Core.SQL.Parameter(Of Integer)("pkCursoKO", cursoKO))
                    For Each matriz As DataRow In matrizes.Rows
                        Dim pkMatrizKO As Integer = matriz("PK_MatrizCurricular")
                        Dim fkDisciplina As Integer = matriz("FK_Disciplina")
                        ' A null option group becomes 0 so it can be compared with the ISNULL(...,
                        ' 0) in the next query.
                        Dim fkGrupoOpcao As Integer = If(IsDBNull(matriz("FK_GrupoOpcaoDisciplinar")), 0, CInt(matriz("FK_GrupoOpcaoDisciplinar")))
                        ' A curriculum row matches when it has the same subject and the same
                        ' option group, with null and 0 counting as equal.
                        Dim matrizSobreviventeDT As DataTable = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & cursoSobrevivente & " AND FK_Disciplina = " & fkDisciplina & " AND ISNULL(FK_GrupoOpcaoDisciplinar, 0) = " & fkGrupoOpcao, InovarMais.Core.SQL.EmptyParam)
                        If matrizSobreviventeDT.Rows.Count = 0 Then
                            ' The surviving course has no matching row, so this curriculum row moves
                            ' to the surviving course together with its offers and distributions.
                            InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET FK_Curso = " & cursoSobrevivente & " WHERE PK_MatrizCurricular = " & pkMatrizKO, InovarMais.Core.SQL.EmptyParam)
                            ' The moved row now belongs to the survivor, so it gets no offer
                            ' repointing and the deletes filtered by cursoKO after this loop leave
                            ' it alone.
                            Continue For
                        End If
                        Dim pkMatrizSobrevivente As Integer = matrizSobreviventeDT.FirstCell(Of Integer)(0)
                        '1.Para as ofertas que tenham pkMatrizKO, colocar pkMatrizSobrevivente:
                        InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "UPDATE M_OfertaCurricular SET FK_MatrizCurricular = " & pkMatrizSobrevivente & ", ModifiedBy = 'INOVAR+AZ " & versao & "', ModifiedOn = GETDATE() WHERE FK_MatrizCurricular = " & pkMatrizKO, InovarMais.Core.SQL.EmptyParam)
                    Next
                    ' This runs after every curriculum row of cursoKO has been moved or had its
                    ' offers repointed. Distributions are deleted first, then curriculum rows,
                    ' then the course, so each delete removes the rows that point at the next one.
                    InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "DELETE C_DistribuicaoCurricular FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular WHERE FK_Curso = " & cursoKO, InovarMais.Core.SQL.EmptyParam)
                    InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "DELETE C_MatrizCurricular WHERE FK_Curso = " & cursoKO, InovarMais.Core.SQL.EmptyParam)
                    InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Basico, "DELETE C_Curso WHERE PK_Curso = " & cursoKO, InovarMais.Core.SQL.EmptyParam)
                Next
            Next
        End Sub
        ''' <summary>
        ''' The three subjects are created first because the Tecnológica rows below refer to their
        ''' ids.
        ''' </summary>
        Private Sub Actualiza_2012_09_17_21_40_00()
            CriaNovasDisciplinas(395, "Princípios Básicos de Fotografia", "P.B.F.", "PBF", 1)
            CriaNovasDisciplinas(396, "Princípios Básicos de Iluminação", "P.B.I.", "PBI", 1)
            CriaNovasDisciplinas(397, "Introdução às Técnicas de Produção", "I.T.P.", "ITP", 1)
            ' Curriculum rows are added only when this returns True. The 295 passed here is also
            ' the first argument of every call below.
            If CriaCurriculosCEF("Assistente de Técnico de Imagem e Som", "Assistente de Técnico de Imagem e Som", 1, 295, 16, 213306, 1, 0) Then

                ' A single empty list is created and passed unchanged to every call in this block.
                Dim horarioDT As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(295, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                ' The subject rows 13 to 16 pass 21 as the third argument, while every other row
                ' passes 0.
                CriaMatrizEDistribuicaoCurricular(295, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 65, 0, "Cientifica", "Ciências Aplicadas", 210, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 67, 0, "Cientifica", "Ciências Aplicadas", 123, horarioDT)
                ' Subjects 395 to 397 are the ones created at the start of this method.
                CriaMatrizEDistribuicaoCurricular(295, 395, 0, "Tecnológica", "Tecnologias Específicas", 300, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 396, 0, "Tecnológica", "Tecnologias Específicas", 225, horarioDT)
                CriaMatrizEDistribuicaoCurricular(295, 397, 0, "Tecnológica", "Tecnologias Específicas", 243, horarioDT)
            End If
        End Sub
        ''' <summary>
        ''' Same steps as the previous update, this time for curriculum 296 and new subjects 398 to
        ''' 400.
        ''' </summary>
        Private Sub Actualiza_2012_09_18_22_00_00()
            CriaNovasDisciplinas(398, "Materiais Decorativos e Superfícies de Aplicação", "M.D.S.A.", "MDSA", 1)
            CriaNovasDisciplinas(399, "Decoração Cerâmica (Cores a Água)", "D.C.C.A.", "DCCA", 1)
            CriaNovasDisciplinas(400, "Decoração Cerâmica (Materiais de Baixo Fogo)", "D.C.M.B.F.", "DCMBF", 1)
            ' If this returns False, no curriculum rows are added, but the three subjects above
            ' stay created.
            If CriaCurriculosCEF("Pintura e Decoração Cerâmica", "Pintor/Decorador Cerâmico", 18, 296, 16, 543305, 1, 0) Then

                Dim horarioDT As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(296, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 65, 0, "Cientifica", "Ciências Aplicadas", 210, horarioDT)
                ' Unlike the previous update, the second Ciências Aplicadas row uses subject 32
                ' instead of 67.
                CriaMatrizEDistribuicaoCurricular(296, 32, 0, "Cientifica", "Ciências Aplicadas", 123, horarioDT)
                ' Subjects 398 to 400 come from the CriaNovasDisciplinas calls at the start of
                ' this method, so those calls must stay before this block.
                CriaMatrizEDistribuicaoCurricular(296, 398, 0, "Tecnológica", "Tecnologias Específicas", 250, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 399, 0, "Tecnológica", "Tecnologias Específicas", 300, horarioDT)
                CriaMatrizEDistribuicaoCurricular(296, 400, 0, "Tecnológica", "Tecnologias Específicas", 225, horarioDT)
            End If
        End Sub
    End Class
End Namespace
