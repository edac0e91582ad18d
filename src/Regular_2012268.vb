' Registers four new disciplines, keys 989 to 992, and two curricula that use them, keys 605 and
' 606. ChildRun calls one private method. That method first creates the disciplines with
' CriaDisciplina, then calls CriaCurriculosCEF for each curriculum and adds that curriculum's
' matrix rows only when the call returns True. The disciplines come first because the Tecnológica
' rows of both curricula refer to their keys.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012268
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 1, 6, 17, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        ' pkEscola is forwarded unchanged, and ChildRun below never reads it.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        'adição nova disciplina
        Curso_EletromecanicoRefrigeracao()

    End Sub



    ''' <summary>
    ''' Despite its name, this method creates the four discipline records and the two acabamentos
    ''' curricula below.
    ''' </summary>
    Private Sub Curso_EletromecanicoRefrigeracao()

        ' The arguments run key, full name, short name and initials, then 1 and False. The keys
        ' 989 to 992 reappear below as the discipline keys of the Tecnológica matrix rows.
        CriaDisciplina(989, "Encapamento de Livro e revista", "Enc. Livro e revista.", "E.L.R.", 1, False)
        CriaDisciplina(990, "Corte para Acabamento", "Cort. Acabamento", "C.A.", 1, False)
        CriaDisciplina(991, "Costura a Arame, Encadernação e Corte de Revista", "Cost. Ara. Enc. Corte Resvista", "C.A.E.C.R.", 1, False)
        CriaDisciplina(992, "Dobra, Alçado e Costura de Livro e Revista", "Dob. Alç. Cost. Liv. Revista", "D.A.C.L.R.", 1, False)


        ' CriaCurriculosCEF returns a Boolean. The matrix rows are added only when it returns
        ' True, so when it returns False this curriculum gets no new rows here.
        If CriaCurriculosCEF("Operador/a Gráfico/a de Acabamentos", "Operador Gráfico de Acabamentos", 1, 605, 16, 213003, Ed_MetodosCalculoMedia.Aritmetica, Ed_ModalidadeCEF.ENS, False, "Despacho Conjunto Nº 453/2004") Then

            ' PesosCurso stays empty, and the same empty list is passed to every matrix call of
            ' this curriculum.
            Dim PesosCurso As New List(Of Double)

            ' The arguments are curriculum key, discipline key, a third value, component, area, a
            ' small integer from 1 to 4, the weights list and 0.
            CriaMatrizEDistribuicaoCurricular(605, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            ' Disciplines 13 to 16 pass 21 as the third argument, while every other row in the
            ' matrix passes 0.
            CriaMatrizEDistribuicaoCurricular(605, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)

            ' Discipline 71 stays in the Línguas area but passes 2 instead of 4.
            CriaMatrizEDistribuicaoCurricular(605, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(605, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 20, 0, "Sociocultural", "Cidadania e Sociedade", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(605, 65, 0, "Cientifica", "Ciências Aplicadas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 67, 0, "Cientifica", "Ciências Aplicadas", 3, PesosCurso, 0)

            ' These four rows use the discipline keys created at the top of this method, which is
            ' why those CriaDisciplina calls run first.
            CriaMatrizEDistribuicaoCurricular(605, 989, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 990, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 991, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(605, 992, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)

        End If

        ' The second curriculum repeats the first one's names, regulation text and other
        ' arguments, except for key 606 and the value 17 in place of 605 and 16.
        If CriaCurriculosCEF("Operador/a Gráfico/a de Acabamentos", "Operador Gráfico de Acabamentos", 1, 606, 17, 213003, Ed_MetodosCalculoMedia.Aritmetica, Ed_ModalidadeCEF.ENS, False, "Despacho Conjunto Nº 453/2004") Then

            ' This is a fresh empty list, separate from the first block's list.
            Dim PesosCurso As New List(Of Double)

            ' The rows match the 605 block exactly, with 606 as the curriculum key.
            CriaMatrizEDistribuicaoCurricular(606, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(606, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(606, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 20, 0, "Sociocultural", "Cidadania e Sociedade", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(606, 65, 0, "Cientifica", "Ciências Aplicadas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 67, 0, "Cientifica", "Ciências Aplicadas", 3, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(606, 989, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 990, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 991, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(606, 992, 0, "Tecnológica", "Tecnologias Específicas", 4, PesosCurso, 0)

        End If

    End Sub


    Public Overrides Function Version() As String
        Return "2012.268"
    End Function

End Class
End Namespace
