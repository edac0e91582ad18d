' Defines one database update step that creates three vocational courses for the Profij database.
' Run hands the school key to the inherited MotherRun. ChildRun is the override that creates the
' courses with keys 649, 650 and 651, in that order. Each course is built the same way: one call
' registers the course and its curriculum, and only if that call returns True are the course's
' subject rows added. All three courses share the same nine Sociocultural rows and differ only in
' their Cientifica rows.
Namespace LorroTix
Partial Friend Class Profij_201329
    Inherits ProfijHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Always reports the Profij database item, so the step is tied to that database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Profij
        End Get
    End Property
    ''' <summary>
    ''' Returns a fixed timestamp, so every call gives the same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 8, 1, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' The course-creation work is in ChildRun; this method only passes the school key to MotherRun
    ''' in ProfijHelper.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is not used here: each course uses a fixed primary key, so the same keys are
    ''' created whatever school is passed. The three calls do not depend on each other, so a course
    ''' that fails does not stop the next one.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCurso_TecnicoDesporto()
        CriaCurso_AnimadorSociocultural()
        CriaCurso_TecnicoInformatica()
    End Sub

    ''' <summary>
    ''' Creates course 649. If CriaCurriculosProfij_52_2016 returns False, no subject rows are
    ''' added, and the course is left without a matrix.
    ''' </summary>
    Public Sub CriaCurso_TecnicoDesporto()

        Dim PkCurso = 649
        Dim descricao As String = "Técnico/a de Desporto"
        Dim areaEstudo As String = "Desporto"
        Dim codigoOficialCurso As Integer = 813
        Dim creditosFct As Integer = 21
        Dim codigoOficialCurriculo As Integer = 813353
        Dim versaoCurriculo As Integer = 1
        ' This call gates the whole matrix. Its Boolean result is the only check before the eleven
        ' rows below are inserted.
        If CriaCurriculosProfij_52_2016(descricao, areaEstudo, codigoOficialCurso, PkCurso,
                         creditosFct, codigoOficialCurriculo, versaoCurriculo) Then
            ' The second argument is the row's position (1 to 11 here), and the third is a subject
            ' key. Rows 2 to 5 are the only ones whose sixth argument is 21 rather than 0.
            ' creditosFct is passed to every row unchanged.
            CriaMatrizEDistribuicaoCurricular(PkCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 7, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 180, creditosFct)
            ' From position 10 the component switches from Sociocultural to Cientifica. These last
            ' two rows, with subject keys 359 and 207, are where this course differs from the
            ' others.
            CriaMatrizEDistribuicaoCurricular(PkCurso, 10, 359, "Cientifica", "Ciências Básicas", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 11, 207, "Cientifica", "Ciências Básicas", 0, 100, creditosFct)
        End If
    End Sub

    ''' <summary>
    ''' Creates course 650 with the same gate and the same first nine rows as course 649, but with
    ''' three Cientifica rows, for twelve rows in all.
    ''' </summary>
    Public Sub CriaCurso_AnimadorSociocultural()

        Dim PkCurso = 650
        Dim descricao As String = "Animador/a Sociocultural"
        Dim areaEstudo As String = "Trabalho Social e Orientação"
        Dim codigoOficialCurso As Integer = 762
        Dim creditosFct As Integer = 21
        Dim codigoOficialCurriculo As Integer = 762176
        Dim versaoCurriculo As Integer = 1
        If CriaCurriculosProfij_52_2016(descricao, areaEstudo, codigoOficialCurso, PkCurso, creditosFct, codigoOficialCurriculo, versaoCurriculo) Then
            CriaMatrizEDistribuicaoCurricular(PkCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 7, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 180, creditosFct)
            ' Subject keys 14 and 13 in rows 11 and 12 are also used by Sociocultural rows 3 and
            ' 2. The same subject key therefore appears twice in this course, under different
            ' components and positions.
            CriaMatrizEDistribuicaoCurricular(PkCurso, 10, 374, "Cientifica", "Ciências Básicas", 0, 150, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 11, 14, "Cientifica", "Ciências Básicas", 0, 50, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 12, 13, "Cientifica", "Ciências Básicas", 0, 50, creditosFct)
        End If
    End Sub

    ''' <summary>
    ''' Creates course 651, again with eleven rows, and is gated on the curriculum call like the
    ''' other two courses.
    ''' </summary>
    Public Sub CriaCurso_TecnicoInformatica()

        Dim PkCurso = 651
        Dim descricao As String = "Técnico/a de Informática - Sistemas"
        Dim areaEstudo As String = "Ciências Informáticas"
        Dim codigoOficialCurso As Integer = 481
        Dim creditosFct As Integer = 21
        Dim codigoOficialCurriculo As Integer = 481039
        Dim versaoCurriculo As Integer = 1
        If CriaCurriculosProfij_52_2016(descricao, areaEstudo, codigoOficialCurso, PkCurso,
                         creditosFct, codigoOficialCurriculo, versaoCurriculo) Then
            CriaMatrizEDistribuicaoCurricular(PkCurso, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 7, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 180, creditosFct)
            ' Only the two Cientifica subject keys, 190 and 191, distinguish this matrix from
            ' course 649's.
            CriaMatrizEDistribuicaoCurricular(PkCurso, 10, 190, "Cientifica", "Ciências Básicas", 0, 100, creditosFct)
            CriaMatrizEDistribuicaoCurricular(PkCurso, 11, 191, "Cientifica", "Ciências Básicas", 0, 100, creditosFct)
        End If
    End Sub

    ''' <summary>
    ''' Returns a constant version string, whose digits match the numeric suffix in the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.29"
    End Function
End Class
End Namespace
