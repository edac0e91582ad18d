' Requests one more CEF course pair, keys 9147 and 9148, using the same call pattern as the
' builders in Regular_2012492. Run hands the school key to MotherRun. ChildRun, the override of
' the RegularHelper hook, calls a single builder and adds no columns. The builder calls
' CriaCurriculosCEF_UC for each key and adds that key's matrix rows through
' CriaMatrizEDistribuicaoCurricular only when the call returns True.
Imports InovarMais.Core.BD
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Regular_2012494
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Same constant target, BdItem.Regular, as the other update class.
    ''' </summary>
    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' Version text follows the class-name suffix: Regular_2012494 gives "2012.494".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.494"
    End Function
    ''' <summary>
    ''' Compile-time Date literal, fixed for every run.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #8/24/2026 5:20:00 PM#
        End Get
    End Property

    ''' <summary>
    ''' Delegates all work to MotherRun with the received school key.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Call MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Operador/a de Artes e Produções Gráficas
        Call CriarNovoCursoCEF_OperadorArtesProducaoGraficas()
    End Sub

    ''' <summary>
    ''' Builds the Artes e Produções Gráficas pair. Area, Cid 213 and TIC discipline 67 match the
    ''' Fotografia builder in Regular_2012492. The component comments name different components, but
    ''' the second arguments 13 to 16 and third argument 21 are the same.
    ''' </summary>
    Private Sub CriarNovoCursoCEF_OperadorArtesProducaoGraficas()
        Dim Area As String = "Audiovisuais e Produção dos Media"
        Dim Curso As String = "Operador/a de Artes e Produções Gráficas"
        Dim Cid As Integer = 213

        ' First key with fifth argument 16; the matrix rows run only on a True result.
        Dim pkCurso As Integer = 9147 '2024
        '16
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 16, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' List shared by every matrix call in this block.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            ' Third argument for the four component rows; all other rows pass 0.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-AMPM-APG-Design Gráfico
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Escaneamento de Documentos e Arquivo Digital
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Impressão Gráfica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Difusão de Documentos Gráficos
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaDeSemanas, 0)
            ' 72, 73 and 20 go under "Cidadania e Sociedade" with 192, 30 and 96, so the block
            ' totals 2283 as in the other first blocks.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaDeSemanas, 0)

            '---------------------------------------------------------------------
            'Modulo Científico
            '---------------------------------------------------------------------

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 67, 0, "Cientifica", "Ciências Aplicadas", 123, ListaDeSemanas, 0)

        End If

        ' Second key with fifth argument 17, attempted regardless of the first block's result.
        pkCurso = 9148 '2025
        Curso = "Operador/a de Artes e Produções Gráficas"
        '17
        If CriaCurriculosCEF_UC(Area, Curso, Cid, pkCurso, 17, 0, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then

            ' Separate list for the 17 variant.
            Dim ListaDeSemanas As New List(Of Double)

            'Portugues
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Matematica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Ingles
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'Frances
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            ' Same third argument 21, with 45 for each component row.
            Dim PkDisciplinaFilhoETService As Integer = 21
            'Customização do Inovar
            'ETIC-EJE-AMPM-APG-Design Gráfico
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 13, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Escaneamento de Documentos e Arquivo Digital
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 14, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Impressão Gráfica
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 15, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)
            'ETIC-EJE-AMPM-APG-Difusão de Documentos Gráficos
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 16, PkDisciplinaFilhoETService, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaDeSemanas, 0)

            'Educação Para a Cidadania
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaDeSemanas, 0)
            ' 21 for 72, and 30 for 73 and 20. The section banner is absent here, but CTS 65 and
            ' TIC 67 still follow with 45 and 21, for a total of 528.
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaDeSemanas, 0)

            'CTS
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaDeSemanas, 0)
            'TIC
            Call CriaMatrizEDistribuicaoCurricular(pkCurso, 67, 0, "Cientifica", "Ciências Aplicadas", 21, ListaDeSemanas, 0)

        End If
    End Sub
End Class
End Namespace
