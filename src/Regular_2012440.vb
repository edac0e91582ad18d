Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    Friend Class Regular_2012440
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.440"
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


            ' This value is passed unchanged to every call in the first block and set to 695
            ' before the second, so it cannot be a Const.
            Dim anoLectivo As Integer = 694


            'Curriculo 3ciclo profissional

            Const AnoForm_Per_1 As Integer = 16

            Const curso_3Ciclo As String = "Metalurgia e Metalomecânica"
            Const cursoProfissional As String = "Eletromecânico/a de Manutenção Industrial"
            Const Pk_cursoMetalurgica As Integer = 521
            Const Pk_cursoProfissional As Integer = 521057

            ' The list is never filled, and both blocks share it. Anything added to it would reach
            ' every matrix entry of both curricula.
            Dim interrupcoesLetivas_3Ciclo As New List(Of Double)

            ' Matrix rows are created only when this returns True; on False the whole block is
            ' skipped and nothing is added for this curriculum.
            If CriaCurriculosCEF(curso_3Ciclo,
                   cursoProfissional,
                   Pk_cursoMetalurgica,
                   anoLectivo,
                   AnoForm_Per_1,
                   Pk_cursoProfissional,
                   1,
                   0, True, "Despacho Conjunto Nº 453/2004") Then

                ' Para o preenchimento da Matriz dos Cursos de Educação Formação optámos por criar inicialmente a Matriz de três ciclos e de seguida a Matriz Profissional 

                '1.POC-Área de competências-chave: Ativação de Conhecimentos - Sociocultural - Línguas, Cultura e Comunicação 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) ' Português
                ' All four languages get the same hours, 192, so changing one of them without the
                ' others makes the language load uneven.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Inglês
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Espanhol
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Francês

                '1.POP-Área de competências-chave: Língua, Cultura e Comunicação 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Português
                ' The same four languages come back here with keys 13 to 16 and 21 in the third
                ' argument instead of 0, so each language is entered under both groups with equal
                ' hours.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Inglês
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Espanhol
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, interrupcoesLetivas_3Ciclo, 0) 'Francês

                '2.POC- Área de competências-chave: Desenvolver a Identidade - Sociocultural - Cidadania e Sociedade 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, interrupcoesLetivas_3Ciclo, 0) 'Cultura Cientifica e Tecnólogica -CCT

                ' The hours differ within this group: 192 for Educação Física, 30 for the workshop
                ' and 96 for the internship follow-up.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, interrupcoesLetivas_3Ciclo, 0) 'Educação Física
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, interrupcoesLetivas_3Ciclo, 0) 'Educação Artística- Oficina M/D
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, interrupcoesLetivas_3Ciclo, 0) 'Acompanhamento do Estágio do Trabalho ( Estágio Curricular)

                '3.POC-Área de competências-chave: Produção do Conhecimento - Cientifica - Ciências Aplicadas 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 65, 0, "Cientifica", "Ciências Aplicadas", 210, interrupcoesLetivas_3Ciclo, 0) 'Matemática
                ' Físico-Química gets 123 hours against 210 for Matemática. In the second block
                ' the two get 21 and 45.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 431, 0, "Cientifica", "Ciências Aplicadas", 123, interrupcoesLetivas_3Ciclo, 0) 'Físico-Química
            End If

            'Curriculo PROFISSIONAL - NIVEL 2
            anoLectivo = 695
            ' The second curriculum uses the same course names and keys as the first. It differs
            ' only in this value (17 instead of 16), in anoLectivo (695 instead of 694) and in the
            ' hours given below.
            Const AnoFormProc_Rec_Comp As Integer = 17

            If CriaCurriculosCEF(curso_3Ciclo,
            cursoProfissional,
            Pk_cursoMetalurgica,
            anoLectivo,
            AnoFormProc_Rec_Comp,
            Pk_cursoProfissional,
            1,
            0, True, "Despacho Conjunto Nº 453/2004") Then
                ' Para o preenchimento da Matriz dos Cursos de Educação Formação optámos por criar inicialmente a Matriz de três ciclos e de seguida a Matriz Profissional 

                '1.POC-Área de competências-chave: Ativação de Conhecimentos - Sociocultural - Línguas, Cultura e Comunicação 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) ' Português
                ' Hours in this block are lower than in the first. Each language gets 45 here
                ' instead of 192, and Matemática gets 45 instead of 210.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Inglês
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Espanhol
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Francês

                '1.POP-Área de competências-chave: Língua, Cultura e Comunicação 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Português
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Inglês
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Espanhol
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, interrupcoesLetivas_3Ciclo, 0) 'Francês

                '2.POC- Área de competências-chave: Desenvolver a Identidade - Sociocultural - Cidadania e Sociedade 

                CriaMatrizEDistribuicaoCurricular(anoLectivo, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, interrupcoesLetivas_3Ciclo, 0) 'Cultura Cientifica e Tecnólogica -CCT
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, interrupcoesLetivas_3Ciclo, 0) 'Educação Física
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, interrupcoesLetivas_3Ciclo, 0) 'Educação Artística- Oficina M/D
                ' The internship follow-up drops from 96 hours in the first block to 30 here,
                ' while the workshop keeps 30 in both.
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, interrupcoesLetivas_3Ciclo, 0) '7.POC1 - Acompanhamento do Estágio do Trabalho ( Estágio Curricular)

                '3.POC-Área de competências-chave: Produção do Conhecimento - Cientifica - Ciências Aplicadas 
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 65, 0, "Cientifica", "Ciências Aplicadas", 45, interrupcoesLetivas_3Ciclo, 0) 'Matemática
                CriaMatrizEDistribuicaoCurricular(anoLectivo, 431, 0, "Cientifica", "Ciências Aplicadas", 21, interrupcoesLetivas_3Ciclo, 0) 'Físico-Química
            End If

        End Sub


    End Class
End Namespace
