' Seeds one vocational curriculum family into the school database. Three new disciplines are
' created first, then five curricula under the same course name, each followed by its matrix rows
' when its creation call succeeds. Every matrix call repeats the curriculum id given to
' CriaCurriculosCEF (402 to 406), which ties each block to its curriculum. Run passes the school
' key to the inherited MotherRun, while ChildRun holds this step's own data and never reads
' pkEscola. Version and Bd label the step and point it at BD_Escola for the IUpdateBD contract.
Namespace LorroTix
Class Regular_2012137
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' ChildRun is a fixed script of helper calls with nothing computed, so changing the seed means
    ''' editing literal arguments and keeping each block's curriculum id the same in its creation
    ''' call and all its matrix rows.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The disciplines are created before any curriculum so that ids 557, 558 and 559 already
        ' exist when every block below lists them as its Tecnológica rows.
        CriaDisciplina(557, "Serviço de Cafetaria, Balcão e Mesa", "S.C.B.M.", "SCBM", 1, True)
        CriaDisciplina(558, "Serviço de Restaurante/Bar", "S.R.B.", "SRB", 1, True)
        CriaDisciplina(559, "Serviços Especiais de Restaurante/Bar", "S.E.R.B.", "SERB", 1, True)

        ' The matrix rows for curriculum 402 are added only when CriaCurriculosCEF returns True; a
        ' False result skips the whole block and moves on to 403. Apart from that id, the five
        ' creation calls differ only in the fifth argument (14, 15, 16, 17, 27) and the seventh (1
        ' for the first four, 2 for the last).
        If Me.CriaCurriculosCEF("Empregado/a de Restaurante/Bar", "Empregado/a de Restaurante/Bar", 26, 402, 14, 811305, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' Each block creates its own list and hands the same instance to every call in that
            ' block, so anything one call stores in it is seen by the later calls of that
            ' curriculum and by no other block.
            Dim idDiscConjunto As New List(Of Double)
            ' The arguments are, in order: curriculum id, discipline id, a third value, component,
            ' area, a number, the shared list and a trailing 0. Only disciplines 13 to 16 pass 21
            ' as the third value, and every other row in every block passes 0.
            CriaMatrizEDistribuicaoCurricular(402, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, idDiscConjunto, 0)
            ' Blocks 402 and 403 list both Cientifica disciplines, 65 and 66, while 404, 405 and
            ' 406 list only 65.
            CriaMatrizEDistribuicaoCurricular(402, 65, 0, "Cientifica", "Ciências Aplicadas", 190, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 66, 0, "Cientifica", "Ciências Aplicadas", 98, idDiscConjunto, 0)
            ' The three Tecnológica rows carry 250, 325 and 225 in every block, a constant 800,
            ' while the other numbers vary per curriculum. For 402 the Sociocultural rows sum to
            ' 288 + 4×96 + 96 + 192 + 30 + 192 = 1182, and the Cientifica rows to 190 + 98 = 288.
            CriaMatrizEDistribuicaoCurricular(402, 557, 0, "Tecnológica", "Tecnologias Específicas", 250, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 558, 0, "Tecnológica", "Tecnologias Específicas", 325, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(402, 559, 0, "Tecnológica", "Tecnologias Específicas", 225, idDiscConjunto, 0)
        End If

        ' Curriculum 403 keeps 402's discipline list in the same order with smaller numbers, for
        ' example 90 instead of 288 for discipline 4 and 45 instead of 96 for each of 13 to 16.
        If Me.CriaCurriculosCEF("Empregado/a de Restaurante/Bar", "Empregado/a de Restaurante/Bar", 26, 403, 15, 811305, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim idDiscConjunto As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(403, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 65, 0, "Cientifica", "Ciências Aplicadas", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 66, 0, "Cientifica", "Ciências Aplicadas", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 557, 0, "Tecnológica", "Tecnologias Específicas", 250, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 558, 0, "Tecnológica", "Tecnologias Específicas", 325, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(403, 559, 0, "Tecnológica", "Tecnologias Específicas", 225, idDiscConjunto, 0)
        End If

        ' Curriculum 404 gives discipline 4 and each of 13 to 16 the same 192, and lists a single
        ' Cientifica row, 65, with 210.
        If Me.CriaCurriculosCEF("Empregado/a de Restaurante/Bar", "Empregado/a de Restaurante/Bar", 26, 404, 16, 811305, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim idDiscConjunto As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(404, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 65, 0, "Cientifica", "Ciências Aplicadas", 210, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 557, 0, "Tecnológica", "Tecnologias Específicas", 250, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 558, 0, "Tecnológica", "Tecnologias Específicas", 325, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(404, 559, 0, "Tecnológica", "Tecnologias Específicas", 225, idDiscConjunto, 0)
        End If

        ' Curriculum 405 uses 45 for discipline 4 and for 13 to 16, as 403 does, but drops 66 and
        ' lowers 71 and 72 to 21 and discipline 20 to 30.
        If Me.CriaCurriculosCEF("Empregado/a de Restaurante/Bar", "Empregado/a de Restaurante/Bar", 26, 405, 17, 811305, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim idDiscConjunto As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(405, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 65, 0, "Cientifica", "Ciências Aplicadas", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 557, 0, "Tecnológica", "Tecnologias Específicas", 250, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 558, 0, "Tecnológica", "Tecnologias Específicas", 325, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(405, 559, 0, "Tecnológica", "Tecnologias Específicas", 225, idDiscConjunto, 0)
        End If

        ' Curriculum 406 is the only one passing 2 as the seventh argument. Its matrix lists 168
        ' where the others list 4 and 340 where they list 72, and it files discipline 71 under
        ' Cidadania e Sociedade instead of Línguas, Cultura e Comunicação.
        If Me.CriaCurriculosCEF("Empregado/a de Restaurante/Bar", "Empregado/a de Restaurante/Bar", 26, 406, 27, 811305, 2, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim idDiscConjunto As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(406, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 65, 0, "Cientifica", "Ciências Aplicadas", 45, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 557, 0, "Tecnológica", "Tecnologias Específicas", 250, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 558, 0, "Tecnológica", "Tecnologias Específicas", 325, idDiscConjunto, 0)
            CriaMatrizEDistribuicaoCurricular(406, 559, 0, "Tecnológica", "Tecnologias Específicas", 225, idDiscConjunto, 0)
        End If
    End Sub

    ''' <summary>
    ''' Version returns the step's label, which matches the digits in the class name with a dot
    ''' after the first four.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.137"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 18, 20, 25, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run is the interface entry point and forwards pkEscola unchanged to the inherited MotherRun
    ''' rather than calling ChildRun itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
