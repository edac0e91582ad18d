Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Update step for the school database that adds three disciplines and five curricula. Each
''' curriculum gets its matrix rows only when CriaCurriculosCEF returns True.
''' </summary>
Friend Class Regular_2012128
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The sibling steps' SQL.X calls also target BDs.BDEscolaID, so their writes go to the
    ''' database this property names.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BDEscolaID
        End Get
    End Property

    ''' <summary>
    ''' A fixed constant, not the clock, so the value does not change between runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 11, 4, 21, 17, 0)
        End Get
    End Property

    ''' <summary>
    ''' This only forwards to MotherRun. The step's own work is in the ChildRun override.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' The disciplines are created first because the matrix rows below pass codes 549, 550 and 551.
    ''' Keep this order.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'disciplina
        CriaDisciplina(549, "Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas", "C.M.S.E.T.O.B.", "CMSETOB", 1, True)
        ' Code 550 must stay the same as the 550 passed in every Tecnológica block below.
        CriaDisciplina(550, "Sistemas e Estações de Tratamento - Controlo", "S.E.T.C.", "SETC", 1, True)
        ' Code 551 must stay the same as the 551 passed in every Tecnológica block below.
        CriaDisciplina(551, "Operação e Manutenção de Estações de Tratamento de Águas", "O.M.E.T.A.", "OMETA", 1, True)


        'Curso
        'Nível 2
        If CriaCurriculosCEF("Operação de Sistemas Ambientais", "Operador/a de Estações de Tratamento de Águas (ETA)", 31, 389, 14, 850302, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A new, empty list is made for each curriculum block, so nothing from one block's
            ' rows reaches the next. Every row's first argument, 389, must match the 389 passed to
            ' CriaCurriculosCEF above. If that call returns False, none of these rows is created.
            ' Hours here total 2285: 288 + 5×96 + 192 + 30 + 192 + 190 + 98 + 275 + 200 + 340.
            Dim ListaFrs As New List(Of Double)
            'Primeiro Ano

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricular(389, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, ListaFrs, 0)

            'INGLES
            CriaMatrizEDistribuicaoCurricular(389, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'MATEMATICA APLICADA AS CIENCIAS
            CriaMatrizEDistribuicaoCurricular(389, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'QUIMICA
            CriaMatrizEDistribuicaoCurricular(389, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'FISICA
            CriaMatrizEDistribuicaoCurricular(389, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'TIC
            CriaMatrizEDistribuicaoCurricular(389, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'EDUCACAO PARA A CIDADANIA
            CriaMatrizEDistribuicaoCurricular(389, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaFrs, 0)

            'PROJETO FINAL
            CriaMatrizEDistribuicaoCurricular(389, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'EDUCACAO FISICA
            CriaMatrizEDistribuicaoCurricular(389, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaFrs, 0)

            'Disciplina de natureza científica

            'Física e Química
            CriaMatrizEDistribuicaoCurricular(389, 65, 0, "Cientifica", "Ciências Aplicadas", 190, ListaFrs, 0)

            'Biologia
            CriaMatrizEDistribuicaoCurricular(389, 66, 0, "Cientifica", "Ciências Aplicadas", 98, ListaFrs, 0)

            'Tecnológica
            'Disciplinas específicas
            'Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas
            CriaMatrizEDistribuicaoCurricular(389, 549, 0, "Tecnológica", "Tecnologias Específicas", 275, ListaFrs, 0)

            'Sistemas e Estações de Tratamento - Controlo
            CriaMatrizEDistribuicaoCurricular(389, 550, 0, "Tecnológica", "Tecnologias Específicas", 200, ListaFrs, 0)

            'Operação e Manutenção de Estações de Tratamento de Águas
            CriaMatrizEDistribuicaoCurricular(389, 551, 0, "Tecnológica", "Tecnologias Específicas", 340, ListaFrs, 0)


        End If

        'Nível 4
        If CriaCurriculosCEF("Operação de Sistemas Ambientais", "Operador/a de Estações de Tratamento de Águas (ETA)", 31, 390, 15, 850302, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A new list again, and every row's first argument must match the 390 passed above.
            ' These hours total 1385. The three Tecnológica rows (275 + 200 + 340 = 815) are the
            ' same in every block.
            Dim ListaFrs As New List(Of Double)
            'Segundo Ano

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricular(390, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, ListaFrs, 0)

            'INGLES
            CriaMatrizEDistribuicaoCurricular(390, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'MATEMATICA APLICADA AS CIENCIAS
            CriaMatrizEDistribuicaoCurricular(390, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'QUIMICA
            CriaMatrizEDistribuicaoCurricular(390, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'FISICA
            CriaMatrizEDistribuicaoCurricular(390, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'TIC
            CriaMatrizEDistribuicaoCurricular(390, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'EDUCACAO PARA A CIDADANIA
            CriaMatrizEDistribuicaoCurricular(390, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, ListaFrs, 0)

            'PROJETO FINAL
            CriaMatrizEDistribuicaoCurricular(390, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'EDUCACAO FISICA
            CriaMatrizEDistribuicaoCurricular(390, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, ListaFrs, 0)

            'Disciplina de natureza científica

            'Física e Química
            CriaMatrizEDistribuicaoCurricular(390, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaFrs, 0)

            'Biologia
            CriaMatrizEDistribuicaoCurricular(390, 66, 0, "Cientifica", "Ciências Aplicadas", 45, ListaFrs, 0)

            'Tecnológica
            'Disciplinas específicas
            'Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas
            CriaMatrizEDistribuicaoCurricular(390, 549, 0, "Tecnológica", "Tecnologias Específicas", 275, ListaFrs, 0)

            'Sistemas e Estações de Tratamento - Controlo
            CriaMatrizEDistribuicaoCurricular(390, 550, 0, "Tecnológica", "Tecnologias Específicas", 200, ListaFrs, 0)

            'Operação e Manutenção de Estações de Tratamento de Águas
            CriaMatrizEDistribuicaoCurricular(390, 551, 0, "Tecnológica", "Tecnologias Específicas", 340, ListaFrs, 0)

        End If

        'Nível 5
        'Terceiro ano
        If CriaCurriculosCEF("Operação de Sistemas Ambientais", "Operador/a de Estações de Tratamento de Águas (ETA)", 31, 391, 16, 850302, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' The first argument must match 391. Biologia here uses discipline 431, where the two
            ' blocks above use 66. These hours total 2522: 5×192 + 96 + 192 + 30 + 96 + 210 + 123
            ' + 815.
            Dim ListaFrs As New List(Of Double)

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricular(391, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'INGLES
            CriaMatrizEDistribuicaoCurricular(391, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'MATEMATICA APLICADA AS CIENCIAS
            CriaMatrizEDistribuicaoCurricular(391, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'QUIMICA
            CriaMatrizEDistribuicaoCurricular(391, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'FISICA
            CriaMatrizEDistribuicaoCurricular(391, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'TIC
            CriaMatrizEDistribuicaoCurricular(391, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'EDUCACAO PARA A CIDADANIA
            CriaMatrizEDistribuicaoCurricular(391, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, ListaFrs, 0)

            'PROJETO FINAL
            CriaMatrizEDistribuicaoCurricular(391, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'EDUCACAO FISICA
            CriaMatrizEDistribuicaoCurricular(391, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, ListaFrs, 0)

            'Disciplina de natureza científica

            'Física e Química
            CriaMatrizEDistribuicaoCurricular(391, 65, 0, "Cientifica", "Ciências Aplicadas", 210, ListaFrs, 0)

            'Biologia
            CriaMatrizEDistribuicaoCurricular(391, 431, 0, "Cientifica", "Ciências Aplicadas", 123, ListaFrs, 0)

            'Tecnológica
            'Disciplinas específicas
            'Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas
            CriaMatrizEDistribuicaoCurricular(391, 549, 0, "Tecnológica", "Tecnologias Específicas", 275, ListaFrs, 0)

            'Sistemas e Estações de Tratamento - Controlo
            CriaMatrizEDistribuicaoCurricular(391, 550, 0, "Tecnológica", "Tecnologias Específicas", 200, ListaFrs, 0)

            'Operação e Manutenção de Estações de Tratamento de Águas
            CriaMatrizEDistribuicaoCurricular(391, 551, 0, "Tecnológica", "Tecnologias Específicas", 340, ListaFrs, 0)

        End If

        'Nível 6
        If CriaCurriculosCEF("Operação de Sistemas Ambientais", "Operador/a de Estações de Tratamento de Águas (ETA)", 31, 392, 17, 850302, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' The first argument must match 392, and Biologia again uses 431. These hours total
            ' 1208: 5×45 + 21 + 21 + 30 + 30 + 45 + 21 + 815.
            Dim ListaFrs As New List(Of Double)
            'Terceiro ano

            'PORTUGUES
            CriaMatrizEDistribuicaoCurricular(392, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'INGLES
            CriaMatrizEDistribuicaoCurricular(392, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'MATEMATICA APLICADA AS CIENCIAS
            CriaMatrizEDistribuicaoCurricular(392, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'QUIMICA
            CriaMatrizEDistribuicaoCurricular(392, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'FISICA
            CriaMatrizEDistribuicaoCurricular(392, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaFrs, 0)

            'TIC
            CriaMatrizEDistribuicaoCurricular(392, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaFrs, 0)

            'EDUCACAO PARA A CIDADANIA
            CriaMatrizEDistribuicaoCurricular(392, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaFrs, 0)

            'PROJETO FINAL
            CriaMatrizEDistribuicaoCurricular(392, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'EDUCACAO FISICA
            CriaMatrizEDistribuicaoCurricular(392, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'Disciplina de natureza científica

            'Física e Química
            CriaMatrizEDistribuicaoCurricular(392, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaFrs, 0)

            'Biologia
            CriaMatrizEDistribuicaoCurricular(392, 431, 0, "Cientifica", "Ciências Aplicadas", 21, ListaFrs, 0)

            'Tecnológica
            'Disciplinas específicas
            'Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas
            CriaMatrizEDistribuicaoCurricular(392, 549, 0, "Tecnológica", "Tecnologias Específicas", 275, ListaFrs, 0)

            'Sistemas e Estações de Tratamento - Controlo
            CriaMatrizEDistribuicaoCurricular(392, 550, 0, "Tecnológica", "Tecnologias Específicas", 200, ListaFrs, 0)

            'Operação e Manutenção de Estações de Tratamento de Águas
            CriaMatrizEDistribuicaoCurricular(392, 551, 0, "Tecnológica", "Tecnologias Específicas", 340, ListaFrs, 0)

        End If

        'Nível elp - cursosempresas
        'Nível 2
        If CriaCurriculosCEF("Operação de Sistemas Ambientais", "Operador/a de Estações de Tratamento de Águas (ETA)", 31, 393, 27, 850302, 2, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' The first argument must match 393. Unlike the other blocks, this call passes 2 where
            ' they pass 1. The rows use 168 and 340 and have no 4 or 72 row. These hours total
            ' 1643: 192 + 4×96 + 21 + 21 + 30 + 90 + 45 + 45 + 815.
            Dim ListaFrs As New List(Of Double)
            'Primeiro ano


            'inscicao ao meio familaire local
            CriaMatrizEDistribuicaoCurricular(393, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, ListaFrs, 0)

            'INGLES
            CriaMatrizEDistribuicaoCurricular(393, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'MATEMATICA APLICADA AS CIENCIAS
            CriaMatrizEDistribuicaoCurricular(393, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'QUIMICA
            CriaMatrizEDistribuicaoCurricular(393, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'FISICA
            CriaMatrizEDistribuicaoCurricular(393, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, ListaFrs, 0)

            'estatistica
            CriaMatrizEDistribuicaoCurricular(393, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaFrs, 0)

            'TIC
            CriaMatrizEDistribuicaoCurricular(393, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaFrs, 0)

            'PROJETO FINAL
            CriaMatrizEDistribuicaoCurricular(393, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaFrs, 0)

            'EDUCACAO FISICA
            CriaMatrizEDistribuicaoCurricular(393, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, ListaFrs, 0)

            'Disciplina de natureza científica

            'Física e Química
            CriaMatrizEDistribuicaoCurricular(393, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaFrs, 0)

            'Biologia
            CriaMatrizEDistribuicaoCurricular(393, 431, 0, "Cientifica", "Ciências Aplicadas", 45, ListaFrs, 0)

            'Tecnológica
            'Disciplinas específicas
            'Condução/Manutenção de Sistemas e Estações de Tratamento - Operações Básicas
            CriaMatrizEDistribuicaoCurricular(393, 549, 0, "Tecnológica", "Tecnologias Específicas", 275, ListaFrs, 0)

            'Sistemas e Estações de Tratamento - Controlo
            CriaMatrizEDistribuicaoCurricular(393, 550, 0, "Tecnológica", "Tecnologias Específicas", 200, ListaFrs, 0)

            'Operação e Manutenção de Estações de Tratamento de Águas
            CriaMatrizEDistribuicaoCurricular(393, 551, 0, "Tecnológica", "Tecnologias Específicas", 340, ListaFrs, 0)


        End If

    End Sub

    ''' <summary>
    ''' Mirrors the class name suffix.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.128"
    End Function

End Class
End Namespace
