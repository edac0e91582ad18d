' Update 2012.425 for the Regular database registers two CEF curricula and fills each with its
' curricular matrix. Run passes the school key to the inherited MotherRun. ChildRun calls
' CriaCurriculosCEF for idcurso 690 and then for 691. It adds matrix rows through
' CriaMatrizEDistribuicaoCurricular only when that call returns True.
Imports LorroTix.RegularHelper.AnoLicenciatura

Namespace LorroTix
Friend Class Regular_2012425
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.425"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 09, 15, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Reused for both curricula: it starts at 690 and is reassigned to 691 before the second
        ' block, so each matrix call refers to the curriculum created just above it.
        Dim idcurso As Integer = 690
        ' An empty list passed unchanged to every matrix call; nothing in ChildRun adds to it.
        Dim curso = New List(Of Double)
        Dim nomeCurso As String
        Dim nomeModalidade As String
        Dim idAreaEducForm As Integer
        Dim idModalidade As Integer


        ' Set once and sent to both CriaCurriculosCEF calls, so the two curricula differ only in
        ' idcurso and in the fifth argument, 16 versus 17.
        nomeCurso = " Produção Agrícola e Animal"
        nomeModalidade = "Tratador/a de Animais em Cativeiro"
        idAreaEducForm = 21
        idModalidade = 621156


        ' A False result skips this whole matrix block, but the second curriculum is still
        ' attempted.
        If CriaCurriculosCEF(nomeCurso, nomeModalidade, idAreaEducForm, idcurso, 16, idModalidade, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' The second argument is a discipline number and the third is 21 for four rows and 0
            ' otherwise; in course 690 the sixth argument is 192 for the first eight Línguas rows
            ' and 96 for the ninth.
            CriaMatrizEDistribuicaoCurricular(idcurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, curso, 0)

            CriaMatrizEDistribuicaoCurricular(idcurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, curso, 0)

            CriaMatrizEDistribuicaoCurricular(idcurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, curso, 0)
            ' Regular_2012426 later changes discipline 431 to 31 in matrix rows of courses whose
            ' Codigo_Interno is 690 or 691.
            CriaMatrizEDistribuicaoCurricular(idcurso, 431, 0, "Cientifica", "Ciências Aplicadas", 123, curso, 0)


        End If

        idcurso = 691

        If CriaCurriculosCEF(nomeCurso, nomeModalidade, idAreaEducForm, idcurso, 17, idModalidade, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Same disciplines and grouping as course 690 with smaller sixth arguments: discipline
            ' 4 gets 45 instead of 192, 71 gets 21 instead of 96, and 65 gets 45 instead of 210,
            ' while 73 keeps 30.
            CriaMatrizEDistribuicaoCurricular(idcurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, curso, 0)

            CriaMatrizEDistribuicaoCurricular(idcurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, curso, 0)

            CriaMatrizEDistribuicaoCurricular(idcurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, curso, 0)
            CriaMatrizEDistribuicaoCurricular(idcurso, 431, 0, "Cientifica", "Ciências Aplicadas", 21, curso, 0)

        End If



    End Sub
End Class

End Namespace
