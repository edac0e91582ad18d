' Creates three disciplines, 971 to 973, and then two CEF curricula, 579 and 580, that share name,
' profession and legal reference but differ in the fifth argument, 16 against 17. Each block adds
' its entries only when CriaCurriculosCEF returns True, and every entry repeats the curriculum key
' as its first argument. The disciplines come first because both blocks list 971, 972 and 973.
Namespace LorroTix
Class Regular_2012248
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 08, 02, 12, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The three keys created here are the ones that both blocks below use for their
        ' Tecnológica entries.
        CriaDisciplina(971, "Preparação de pastas e vidrados", "Prep. pastas e vidrados", "P.P.V.", 1, True)
        CriaDisciplina(972, "Conformação e acabamento de peças cerâmicas", "Conf. acab. peças cerâmicas", "C.A.P.C.", 1, True)
        CriaDisciplina(973, "Vidragem e cozedura de peças cerâmicas", "Vid. coz. peças cerâmicas", "V.C.P.C.", 1, True)

        ' The fourth argument, 579, is the key that the entries below pass first; if the call
        ' returns False, none of them is added.
        If CriaCurriculosCEF("Produção Industrial Cerâmica", "Operador/a Cerâmico/a", 18, 579, 16, 54319, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A new empty list is made for this block and passed as the substitute argument to
            ' every entry in it.
            Dim _CriarDisciplinasSubstitutas As New List(Of Double)
            ' Values in this block add up to 2557: 960 from discipline 4 and 13 to 16, and 850
            ' from the three Tecnológica entries.
            CriaMatrizEDistribuicaoCurricular(579, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            ' Disciplines 13 to 16 are the only entries with 21 as the third argument.
            CriaMatrizEDistribuicaoCurricular(579, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 32, 0, "Cientifica", "Ciências Aplicadas", 123, _CriarDisciplinasSubstitutas, 0)
            ' The three Tecnológica values, 300, 325 and 225, are the same in both blocks.
            CriaMatrizEDistribuicaoCurricular(579, 971, 0, "Tecnológica", "Tecnologias Específicas", 300, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 972, 0, "Tecnológica", "Tecnologias Específicas", 325, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(579, 973, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
        End If
        ' Same call as above except for key 580 and 17 in fifth position; this block has its own
        ' empty list.
        If CriaCurriculosCEF("Produção Industrial Cerâmica", "Operador/a Cerâmico/a", 18, 580, 17, 54319, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim _CriarDisciplinasSubstitutas As New List(Of Double)
            ' Sociocultural and Cientifica values are much smaller here, for example 45 for
            ' discipline 4 and for 13 to 16, so the block totals 1243, of which 850 comes from 971
            ' to 973.
            CriaMatrizEDistribuicaoCurricular(580, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 32, 0, "Cientifica", "Ciências Aplicadas", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 971, 0, "Tecnológica", "Tecnologias Específicas", 300, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 972, 0, "Tecnológica", "Tecnologias Específicas", 325, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(580, 973, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
        End If
    End Sub

    ''' <summary>
    ''' Version string matching the digits in the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.248"
    End Function
End Class
End Namespace
