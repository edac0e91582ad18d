' Creates discipline 974 and two CEF curricula, 581 and 582, each filled with fifteen entries only
' when its CriaCurriculosCEF call returns True. The two curricula share their other arguments and
' differ in key and in the fifth argument, 16 against 17. One empty substitute list is built at
' the top and handed to every entry of both curricula.
Namespace LorroTix
Class Regular_2012251
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 08, 24, 17, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' This single list instance reaches all thirty calls below, so a change made to it through
        ' one call would be seen by the later ones.
        Dim _CriarDisciplinasSubstitutas As New List(Of Double)
        ' Created before the blocks because both use 974 as a Tecnológica entry.
        CriaDisciplina(974, "Procedimentos Administrativos", "Proc. Admin.", "P.A.", 1, True)

        ' 581 is the curriculum key that each entry in this block passes first; a False result
        ' skips all of them.
        If CriaCurriculosCEF("Logística e Armazenagem", "Operador/a de Distribuição", 4, 581, 16, 341339, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Values in this block sum to 2547: 1374 Sociocultural, 333 from the two Cientifica
            ' entries and 840 from the four Tecnológica ones.
            CriaMatrizEDistribuicaoCurricular(581, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 65, 0, "Cientifica", "Ciências Aplicadas", 210, _CriarDisciplinasSubstitutas, 0)
            ' Discipline 530 fills the second Cientifica slot, where the curricula in
            ' Regular_2012248 use 32.
            CriaMatrizEDistribuicaoCurricular(581, 530, 0, "Cientifica", "Ciências Aplicadas", 123, _CriarDisciplinasSubstitutas, 0)
            ' The Tecnológica values 225, 240, 150 and 225 for 104, 105, 106 and 974 are repeated
            ' unchanged in the 582 block.
            CriaMatrizEDistribuicaoCurricular(581, 104, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 105, 0, "Tecnológica", "Tecnologias Específicas", 240, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 106, 0, "Tecnológica", "Tecnologias Específicas", 150, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(581, 974, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
        End If
        ' Same call with key 582 and 17 in fifth position, reusing the list from the top.
        If CriaCurriculosCEF("Logística e Armazenagem", "Operador/a de Distribuição", 4, 582, 17, 341339, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Sociocultural and Cientifica values drop to 45, 21 and 30, so this block totals
            ' 1233, of which 840 is Tecnológica.
            CriaMatrizEDistribuicaoCurricular(582, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 65, 0, "Cientifica", "Ciências Aplicadas", 45, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 530, 0, "Cientifica", "Ciências Aplicadas", 21, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 104, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 105, 0, "Tecnológica", "Tecnologias Específicas", 240, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 106, 0, "Tecnológica", "Tecnologias Específicas", 150, _CriarDisciplinasSubstitutas, 0)
            CriaMatrizEDistribuicaoCurricular(582, 974, 0, "Tecnológica", "Tecnologias Específicas", 225, _CriarDisciplinasSubstitutas, 0)
        End If
    End Sub

    ''' <summary>
    ''' Version string matching the digits in the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.251"
    End Function
End Class
End Namespace
