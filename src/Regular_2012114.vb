Imports InovarMais.Core
Imports InovarMais.Core.Extensions


Namespace LorroTix

    ''' <summary>
    ''' Upgrade step 2012.114. It registers the painter disciplines and five CEF curricula (internal
    ''' codes 380 to 384) that use them.
    ''' </summary>
    Friend Class Regular_2012114 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        ''' <summary>
        ''' CreatedOn returns a fixed constant, so every run of this step reports the same value
        ''' whenever it executes.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 6, 19, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Run does no work itself and only hands pkEscola to the inherited MotherRun; this
            ' step's data changes are in the ChildRun override below.
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Disciplines 536 and 531 to 533 are registered before the curricula whose matrices refer
        ''' to them.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Pintor de construção civil
            CriaDisciplina(536, "Preparação, pintura e revestimentos decorativos em superfícies de alvenaria", "P.P.R.D.S.A.", "PPRDSA", 1, True)
            ' Each discipline call passes a dotted acronym, then the same letters without dots,
            ' then 1 and True; 536 above follows the same pattern.
            CriaDisciplina(531, "Tratamento, preparação e pintura de superfícies metálicas e substituição/colocação de vidros", "T.P.P.S.M.S.C.V.", "TPPSMSCV", 1, True)
            CriaDisciplina(532, "Tratamento, preparação e envernizamento de superfícies em madeiras nobres", "T.P.E.S.M.N.", "TPESMN", 1, True)
            CriaDisciplina(533, "Tratamento, preparação e (re)pintura de madeiras novas e/ou em mau estado de conservação", "T.P.P.M.N.M.E.C.", "TPPMNMEC", 1, True)

            ' The five calls share the name, the qualification, 20, 582307 and the decree. They
            ' differ in internal code (380 to 384), in the fifth argument (14, 15, 16, 17, 27)
            ' and, for 384 only, in the seventh (2 instead of 1). Each block's matrix calls must
            ' use the code passed here.
            If CriaCurriculosCEF("Pintura de Construção Civil", "Pintor/a de Construção Civil", 20, 380, 14, 582307, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                ' Each block builds a fresh empty list and passes 0 as the last argument. The
                ' vocational curricula in 2012.112 pass one hour value and 2 instead.
                Dim dcd As New List(Of Double)
                ' Sum for 380: sociocultural 288 + 4 × 96 + 96 + 192 + 30 + 192 = 1182, scientific
                ' 190 + 98 = 288, technological 840, giving 2310 hours.
                CriaMatrizEDistribuicaoCurricular(380, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, dcd, 0)
                ' Disciplines 13 to 16 are the only ones given 21 as the third argument, here and
                ' in the other four curricula; every other call passes 0.
                CriaMatrizEDistribuicaoCurricular(380, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, dcd, 0)
                ' Discipline 73 keeps 30 hours in all five curricula, the only sociocultural value
                ' that never changes between them.
                CriaMatrizEDistribuicaoCurricular(380, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 65, 0, "Cientifica", "Ciências Aplicadas", 190, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 66, 0, "Cientifica", "Ciências Aplicadas", 98, dcd, 0)
                ' The technological component is the same in all five curricula: 320 + 150 + 120 +
                ' 250 = 840 hours.
                CriaMatrizEDistribuicaoCurricular(380, 536, 0, "Tecnológica", "Tecnologias Específicas", 320, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 531, 0, "Tecnológica", "Tecnologias Específicas", 150, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 532, 0, "Tecnológica", "Tecnologias Específicas", 120, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(380, 533, 0, "Tecnológica", "Tecnologias Específicas", 250, dcd, 0)
            End If


            ' Curriculum 381 has the same disciplines as 380 but fewer sociocultural and
            ' scientific hours. For example, discipline 4 drops from 288 to 90.
            If CriaCurriculosCEF("Pintura de Construção Civil", "Pintor/a de Construção Civil", 20, 381, 15, 582307, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                ' If CriaCurriculosCEF returns False for code 381, none of the matrix rows in this
                ' block are written. Each block is gated on its own result, so a False for one
                ' curriculum does not stop the next from being created.
                Dim dcd As New List(Of Double)
                ' Sum for 381: sociocultural 90 + 4 × 45 + 45 + 90 + 30 + 45 = 480, scientific 45
                ' + 45 = 90, technological 840, giving 1410 hours.
                CriaMatrizEDistribuicaoCurricular(381, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 65, 0, "Cientifica", "Ciências Aplicadas", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 66, 0, "Cientifica", "Ciências Aplicadas", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 536, 0, "Tecnológica", "Tecnologias Específicas", 320, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 531, 0, "Tecnológica", "Tecnologias Específicas", 150, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 532, 0, "Tecnológica", "Tecnologias Específicas", 120, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(381, 533, 0, "Tecnológica", "Tecnologias Específicas", 250, dcd, 0)
            End If


            ' Curricula 382 and 383 use discipline 431 in the scientific component where 380 and
            ' 381 use 66.
            If CriaCurriculosCEF("Pintura de Construção Civil", "Pintor/a de Construção Civil", 20, 382, 16, 582307, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim dcd As New List(Of Double)
                ' Sum for 382: sociocultural 192 + 4 × 192 + 96 + 192 + 30 + 96 = 1374, scientific
                ' 210 + 123 = 333, technological 840, giving 2547 hours, the most of the five.
                ' Here 13 to 16 get the same 192 as discipline 4.
                CriaMatrizEDistribuicaoCurricular(382, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, dcd, 0)
                ' Discipline 65 is the only scientific discipline present in all five curricula.
                ' Its hours run from 45 in 381, 383 and 384 up to 210 here.
                CriaMatrizEDistribuicaoCurricular(382, 65, 0, "Cientifica", "Ciências Aplicadas", 210, dcd, 0)
                ' Step 2012.117 renames discipline 431's short name and acronym to F.Q. but leaves
                ' it in these matrices.
                CriaMatrizEDistribuicaoCurricular(382, 431, 0, "Cientifica", "Ciências Aplicadas", 123, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 536, 0, "Tecnológica", "Tecnologias Específicas", 320, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 531, 0, "Tecnológica", "Tecnologias Específicas", 150, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 532, 0, "Tecnológica", "Tecnologias Específicas", 120, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(382, 533, 0, "Tecnológica", "Tecnologias Específicas", 250, dcd, 0)
            End If

            ' Curriculum 383 repeats 382's discipline list with the smallest hours. Sociocultural
            ' is 5 × 45 + 21 + 21 + 30 + 30 = 327 and scientific is 45 + 21 = 66. Adding 840 gives
            ' 1233 hours.
            If CriaCurriculosCEF("Pintura de Construção Civil", "Pintor/a de Construção Civil", 20, 383, 17, 582307, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim dcd As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(383, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 65, 0, "Cientifica", "Ciências Aplicadas", 45, dcd, 0)
                ' Discipline 431 gets 21 hours here, against 123 in 382 and 45 in 384.
                CriaMatrizEDistribuicaoCurricular(383, 431, 0, "Cientifica", "Ciências Aplicadas", 21, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 536, 0, "Tecnológica", "Tecnologias Específicas", 320, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 531, 0, "Tecnológica", "Tecnologias Específicas", 150, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 532, 0, "Tecnológica", "Tecnologias Específicas", 120, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(383, 533, 0, "Tecnológica", "Tecnologias Específicas", 250, dcd, 0)
            End If

            ' Curriculum 384 uses 168 instead of 4 and 340 instead of 72. It also files discipline
            ' 71 under Cidadania e Sociedade rather than Línguas, Cultura e Comunicação.
            If CriaCurriculosCEF("Pintura de Construção Civil", "Pintor/a de Construção Civil", 20, 384, 27, 582307, 2, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim dcd As New List(Of Double)
                ' Sum for 384: sociocultural 192 + 4 × 96 + 21 + 21 + 30 + 90 = 738, scientific 45
                ' + 45 = 90, technological 840, giving 1668 hours.
                CriaMatrizEDistribuicaoCurricular(384, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dcd, 0)
                ' Discipline 340 takes 72's place with 21 hours. Because 71 also moves here,
                ' Cidadania e Sociedade in this curriculum holds four disciplines: 340, 71, 73 and
                ' 20.
                CriaMatrizEDistribuicaoCurricular(384, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 65, 0, "Cientifica", "Ciências Aplicadas", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 431, 0, "Cientifica", "Ciências Aplicadas", 45, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 536, 0, "Tecnológica", "Tecnologias Específicas", 320, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 531, 0, "Tecnológica", "Tecnologias Específicas", 150, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 532, 0, "Tecnológica", "Tecnologias Específicas", 120, dcd, 0)
                CriaMatrizEDistribuicaoCurricular(384, 533, 0, "Tecnológica", "Tecnologias Específicas", 250, dcd, 0)
            End If

        End Sub

        ''' <summary>
        ''' Version returns the same step number as the class name. Regular_2012117 returns 2012.117
        ''' and amends discipline 431, which the matrices above use.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.114"
        End Function
    End Class

End Namespace
