Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Friend, so only code in the same assembly can reach it. It serves IUpdateBD through Bd,
''' CreatedOn and Run, and overrides Version and ChildRun from RegularHelper.
''' </summary>
Friend Class Regular_2012381
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Ties this update to the Regular entry of BdItem. The Get builds nothing and returns the same
    ''' enum value on every read.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' Returns the number from the class name with a dot after its first four digits, so 2012381
    ''' becomes 2012.381.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.381"
    End Function

    ''' <summary>
    ''' A fixed timestamp. A new Date is built on each read, but every read gives an equal value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 11, 2, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' The IUpdateBD entry point. It does no work of its own and hands pkEscola straight to the
    ''' inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Holds this update's own data steps: two course curricula, each one guarded by its own
    ''' CriaCurriculosCEF result.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Courses 662 and 663 share the same name and qualification. Their CriaCurriculosCEF calls
        ' differ only in the fifth argument, 16 or 17.
        Dim codigoInterno = 662
        ' The same list instance is passed to every call for both courses.
        Dim creditosComponentesFormacao = New List(Of Double)

        Dim treinoOperacional = "Empregado/a de Andares"
        Dim qualificacao = treinoOperacional
        ' Curriculum rows are added only when CriaCurriculosCEF returns True. Otherwise the whole
        ' block for this code is skipped.
        If CriaCurriculosCEF(treinoOperacional, qualificacao, 4, codigoInterno, 16, 811180, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' The hours argument is a product. For example, 3 * 64 = 192.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)

            ' Subjects 13 to 16 pass 7 * 3 = 21 as the third argument, while the other subjects
            ' pass 0.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 13, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            ' Each of these calls matches the subject 13 call except for the second argument,
            ' which runs 14, 15 and 16 in order.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 14, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 15, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 16, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)

            ' 1.5 * 32 = 48.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 1.5 * 32, creditosComponentesFormacao, 0)

            ' Hours are 4 * 48 = 192, 1 * 30 = 30 and 0.5 * 96 = 48.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4 * 48, creditosComponentesFormacao, 0)
            ' The products mix Integer and Double operands. 1 * 30 is the Integer 30 and 0.5 * 96
            ' is the Double 48, and both go to the same hours parameter.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1 * 30, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 20, 0, "Sociocultural", "Cidadania e Sociedade", 0.5 * 96, creditosComponentesFormacao, 0)

            ' The two Cientifica rows give 210 + 123 = 333 hours for course 662.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 65, 0, "Cientifica", "Ciências Aplicadas", 7 * 30, creditosComponentesFormacao, 0)
            ' The / operator does floating division in Visual Basic, so 41 / 3 * 9 = 123 and not
            ' 117.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 431, 0, "Cientifica", "Ciências Aplicadas", 41 / 3 * 9, creditosComponentesFormacao, 0)
        End If

        ' treinoOperacional and qualificacao keep their values from course 662.
        codigoInterno = 663

        ' This check runs whether or not the 662 block ran, because nothing above returns early. A
        ' False result for 662 does not stop 663.
        If CriaCurriculosCEF(treinoOperacional, qualificacao, 4, codigoInterno, 17, 811180, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)

            CriaMatrizEDistribuicaoCurricular(codigoInterno, 13, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 14, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 15, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 16, 7 * 3, "Sociocultural", "Línguas, Cultura e Comunicação", 3 * 64, creditosComponentesFormacao, 0)

            CriaMatrizEDistribuicaoCurricular(codigoInterno, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 1.5 * 32, creditosComponentesFormacao, 0)

            ' Cidadania e Sociedade totals 192 + 30 + 48 = 270 hours, as it does for 662.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4 * 48, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1 * 30, creditosComponentesFormacao, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 20, 0, "Sociocultural", "Cidadania e Sociedade", 0.5 * 96, creditosComponentesFormacao, 0)

            ' Only the Cientifica hours differ from 662: 1.5 * 30 = 45 here against 210, and 0.7 *
            ' 30 = 21 below against 123.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 65, 0, "Cientifica", "Ciências Aplicadas", 1.5 * 30, creditosComponentesFormacao, 0)
            ' For 663 the two Cientifica rows total 45 + 21 = 66 hours, against 333 for 662.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 431, 0, "Cientifica", "Ciências Aplicadas", 0.7 * 30, creditosComponentesFormacao, 0)
        End If
    End Sub
End Class
End Namespace
