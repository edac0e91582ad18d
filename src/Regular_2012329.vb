' Adds two CEF courses with their curricular matrices, corrects the training area of course 653,
' and creates the C_ExamesAngola table, in that order from ChildRun. Courses and matrices come
' from inherited helpers: CriaCurriculosCEF reports its outcome as a Boolean, and the matrices are
' created only when it returns True. ChildRun does not use pkEscola.
Namespace LorroTix
    Friend Class Regular_2012329
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.329"
        End Function

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 8, 30, 11, 44, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCursosCEF()
            CorrigeCursoCEF5()
            CriaTabelaExames()
        End Sub

        ''' <summary>
        ''' Creates C_ExamesAngola with four columns, passed as a name-to-type dictionary: the
        ''' integers FK_MatrizCurricular, FK_Ano and AnoLetivo, and the bit Exame.
        ''' </summary>
        Private Sub CriaTabelaExames()
            Dim l As New Dictionary(Of String, BDs.DataType)
            l("FK_MatrizCurricular") = BDs.DataType.INT
            l("FK_Ano") = BDs.DataType.INT
            l("AnoLetivo") = BDs.DataType.INT
            l("Exame") = BDs.DataType.BIT
            CriaTabela("C_ExamesAngola", l)

        End Sub

        ''' <summary>
        ''' Both courses share one empty lNota list and pass 0 as the final argument in every call.
        ''' idCEF holds the course code given to CriaCurriculosCEF and then to each matrix call for
        ''' that course.
        ''' </summary>
        Private Sub CriaCursosCEF()

            Dim idCEF As Integer = 654
            Dim lNota As New List(Of Double)
            ' When CriaCurriculosCEF returns False, none of the eleven matrix calls below run for
            ' that course.
            If CriaCurriculosCEF("Assistente de Cuidados de Beleza", "Assistente de Cuidados de Beleza", 29, idCEF, 16, 815342, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                CriaMatrizEDistribuicaoCurricular(idCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                ' Disciplines 13 to 16 are the only ones given option group 21; all others use 0.
                CriaMatrizEDistribuicaoCurricular(idCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 48, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 48, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 31, 0, "Cientifica", "Ciências Aplicadas", 150, lNota, 0)
            End If

            ' The second course repeats the first list except for the last entry, which is
            ' discipline 68 with 21 hours instead of discipline 31 with 150.
            idCEF = 655
            If CriaCurriculosCEF("Operador/a de Distribuição", "Operador/a de Distribuição", 4, idCEF, 17, 341339, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                CriaMatrizEDistribuicaoCurricular(idCEF, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 48, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 20, 0, "Sociocultural", "Cidadania e Sociedade", 48, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 65, 0, "Cientifica", "Ciências Aplicadas", 210, lNota, 0)
                CriaMatrizEDistribuicaoCurricular(idCEF, 68, 0, "Cientifica", "Ciências Aplicadas", 21, lNota, 0)
            End If

        End Sub

        ''' <summary>
        ''' Sets the training area to 26 only for code 653 rows that still hold 35. Rows already
        ''' changed or holding another area are left alone, so a second run changes nothing.
        ''' </summary>
        Private Sub CorrigeCursoCEF5()
            DALENSINOBASICO.DB.Update(Of DALENSINOBASICO.Curso)().Set(DALENSINOBASICO.Curso.Columns.Fk_CEFAreaFormacao).EqualTo(26) _
                .Where(DALENSINOBASICO.Curso.Columns.Codigo_Interno).IsEqualTo(653) _
                .And(DALENSINOBASICO.Curso.Columns.Fk_CEFAreaFormacao).IsEqualTo(35) _
                .Execute()
        End Sub
    End Class
End Namespace
