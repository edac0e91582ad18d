' Adds three curricula, keys 607, 608 and 609, each with its own matrix of discipline rows.
' ChildRun calls one private method that runs three independent If blocks. In each block
' CriaCurriculosCEF runs first, and the matrix rows are added only when it returns True, so a
' skipped curriculum does not stop the others. All three matrices share the same nine
' Sociocultural rows plus discipline 65, and differ only in the second Cientifica discipline. No
' Tecnológica rows and no disciplines are created here.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012274
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 7, 7, 17, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        ' pkEscola is forwarded unchanged, and ChildRun below never reads it.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        Curso_EletromecanicoRefrigeracao()

    End Sub



    ''' <summary>
    ''' Despite its name, this method adds the three curricula below and no discipline records.
    ''' </summary>
    Private Sub Curso_EletromecanicoRefrigeracao()


        'adição curso 

        If CriaCurriculosCEF("Canalizador/a", "Construção Civil e Engenharia Civil", 1, 607, 17, 582148, Ed_MetodosCalculoMedia.Aritmetica, Ed_ModalidadeCEF.ENS, False, "Despacho Conjunto Nº 453/2004") Then

            ' Each block declares its own empty PesosCurso inside its If, so the blocks share no
            ' list.
            Dim PesosCurso As New List(Of Double)

            ' The row pattern follows the acabamentos curricula: disciplines 13 to 16 take 21 as
            ' the third argument, every other row takes 0, and the weights list stays empty.
            CriaMatrizEDistribuicaoCurricular(607, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(607, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(607, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(607, 20, 0, "Sociocultural", "Cidadania e Sociedade", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(607, 65, 0, "Cientifica", "Ciências Aplicadas", 4, PesosCurso, 0)
            ' Discipline 431 here takes the place of 67 from the acabamentos curricula, and no
            ' Tecnológica rows follow.
            CriaMatrizEDistribuicaoCurricular(607, 431, 0, "Cientifica", "Ciências Aplicadas", 3, PesosCurso, 0)

        End If


        ' The second text contains a soft hyphen before Programas and is stored exactly as
        ' written. Like 607, this curriculum passes 17.
        If CriaCurriculosCEF("Operador/a de Sistemas de Tratamento de Águas", "Proteção do Ambiente ­ Programas Transversais", 1, 608, 17, 850320, Ed_MetodosCalculoMedia.Aritmetica, Ed_ModalidadeCEF.ENS, False, "Despacho Conjunto Nº 453/2004") Then

            Dim PesosCurso As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(608, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(608, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(608, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(608, 20, 0, "Sociocultural", "Cidadania e Sociedade", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(608, 65, 0, "Cientifica", "Ciências Aplicadas", 4, PesosCurso, 0)
            ' The rows are identical to the 607 block apart from the curriculum key.
            CriaMatrizEDistribuicaoCurricular(608, 431, 0, "Cientifica", "Ciências Aplicadas", 3, PesosCurso, 0)

        End If


        ' This curriculum passes 16 where 607 and 608 pass 17.
        If CriaCurriculosCEF("Operador/a de Distribuição", "Comércio", 1, 609, 16, 341339, Ed_MetodosCalculoMedia.Aritmetica, Ed_ModalidadeCEF.ENS, False, "Despacho Conjunto Nº 453/2004") Then

            Dim PesosCurso As New List(Of Double)

            CriaMatrizEDistribuicaoCurricular(609, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 4, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(609, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(609, 72, 0, "Sociocultural", "Cidadania e Sociedade", 4, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 73, 0, "Sociocultural", "Cidadania e Sociedade", 1, PesosCurso, 0)
            CriaMatrizEDistribuicaoCurricular(609, 20, 0, "Sociocultural", "Cidadania e Sociedade", 2, PesosCurso, 0)

            CriaMatrizEDistribuicaoCurricular(609, 65, 0, "Cientifica", "Ciências Aplicadas", 4, PesosCurso, 0)
            ' Discipline 530 is the only row that differs from the other two curricula, apart from
            ' the curriculum key.
            CriaMatrizEDistribuicaoCurricular(609, 530, 0, "Cientifica", "Ciências Aplicadas", 3, PesosCurso, 0)

        End If

    End Sub


    Public Overrides Function Version() As String
        Return "2012.274"
    End Function

End Class
End Namespace
