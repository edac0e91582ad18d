' Sets up two technological disciplines, 1007 and 1008, and then two CEF curricula. The curricula
' use the same title and arguments except for the fkSaberFazer key (617 or 618) and one number (16
' or 17). For each curriculum that CriaCurriculosCEF reports as created, ChildRun adds fourteen
' entries through CriaMatrizEDistribuicaoCurricular; the last two entries use 1007 and 1008. Run
' forwards to the inherited MotherRun.
Imports InovarMais
Imports LorroTix.BdPrincipal

Namespace LorroTix
Friend Class Regular_2012279
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 8, 5, 17, 30, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Each key is kept in a local so that the same value reaches CriaCurriculosCEF and every
        ' matrix call in its branch: 617 drives the first branch and 618 the second.
        Dim fkSaberFazer9 As Integer = 617, fkSaberFazer8 As Integer = 618

        ' These two calls run unconditionally and before both branches, so CriaDisciplina has
        ' already been called for 1007 and 1008 when each branch passes those numbers to its last
        ' two matrix calls.
        CriaDisciplina(1007, "Técnicas Simples de Acabamento", "T.S.A.", "TSA", BDs.tipoDisciplina.Tecnologica, True)
        CriaDisciplina(1008, "Polimento de Mobiliário", "P.M", "PM", BDs.tipoDisciplina.Tecnologica, True)

        ' Its Boolean result controls the whole block: when it returns False, none of the fourteen
        ' entries for 617 are added.
        If CriaCurriculosCEF("Operador/a de Acabamentos de Madeira e Mobiliário", "Operador/a de Acabamentos de Madeira e Mobiliário", 18, fkSaberFazer9, 16, 543125, BDs.codTipoOpcao.Nacional, BDs.gerarOpcaoDisciplinar.Falso, True, "Despacho Conjunto Nº 453/2004") Then


            Dim matrizId As Integer
            ' One list instance is passed to every call in this branch, so whatever one call
            ' leaves in it is seen by the calls after it.
            Dim dic As List(Of Double) = New List(Of Double)

            ' Disciplines 4 and 71 pass 0 as the third argument, while 13 to 16 pass 21.
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, dic, 0)

            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, dic, 0)



            ' The scientific and technological entries use the same call shape. Here the amounts
            ' are 210 and 123, then 275, 225 and 275.
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 65, 0, "Cientifica", "Ciências Aplicadas", 210, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 32, 0, "Cientifica", "Ciências Aplicadas", 123, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 1007, 0, "Tecnológica", "Tecnologias Específicas", 225, dic, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer9, 1008, 0, "Tecnológica", "Tecnologias Específicas", 275, dic, 0)

        End If

        ' The two If blocks are independent, so the second curriculum is tried whether or not the
        ' first was created.
        If CriaCurriculosCEF("Operador/a de Acabamentos de Madeira e Mobiliário", "Operador/a de Acabamentos de Madeira e Mobiliário", 18, fkSaberFazer8, 17, 543125, BDs.codTipoOpcao.Nacional, BDs.gerarOpcaoDisciplinar.Falso, True, "Despacho Conjunto Nº 453/2004") Then

            Dim matrizId As Integer

            ' A separate list from the first branch, so this branch begins with an empty list of
            ' its own.
            Dim dic3 As List(Of Double)
            dic3 = New List(Of Double)

            ' Apart from key 618 and the list, these calls mirror the first branch; only the
            ' sociocultural and scientific amounts differ, for example 45 here against 192 there.
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, dic3, 0)

            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, dic3, 0)



            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 65, 0, "Cientifica", "Ciências Aplicadas", 45, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 32, 0, "Cientifica", "Ciências Aplicadas", 21, dic3, 0)
            ' The three technological amounts, 275, 225 and 275, are the same as in the first
            ' branch.
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 180, 0, "Tecnológica", "Tecnologias Específicas", 275, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 1007, 0, "Tecnológica", "Tecnologias Específicas", 225, dic3, 0)
            matrizId = CriaMatrizEDistribuicaoCurricular(fkSaberFazer8, 1008, 0, "Tecnológica", "Tecnologias Específicas", 275, dic3, 0)

        End If

    End Sub

    Public Overrides Function Version() As String

        Return "2012.279"

    End Function

#End Region

End Class
End Namespace
