' Update step 2012.174 that creates discipline 582 and three 'Vocacional - Secundário' models
' under Portaria n.º 276/2013, keys 470 to 472, each gated on CriaCurriculoOficial returning True.
' Unlike Regular_2012171, these pass False as the sixth argument and zero hours throughout; the
' last arrays hold one, two and three zeros.
Imports Inovarmais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012174
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Criar disciplina:
        Me.CriaDisciplina(582, "Comunicar em Inglês", "C.I.", "CI", 1, True)

        'Criar modelos:
        If Me.CriaCurriculoOficial("Vocacional - Secundário", "Portaria n.º 276/2013", 33, 2, 470, False, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(470, 168, 0, "Geral", "", 0, {0}, 0)
            ' 582 is the discipline created just above, and it must exist before these matrix
            ' lines refer to it.
            Me.CriaMatrizEDistribuicaoCurricular(470, 582, 0, "Geral", "", 0, {0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(470, 20, 0, "Geral", "", 0, {0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(470, 65, 0, "Complementar", "", 0, {0}, 0)
            ' 581 is the discipline that Regular_2012172 creates, so this step relies on that one
            ' having run; this is the only line with a non-empty fifth argument.
            Me.CriaMatrizEDistribuicaoCurricular(470, 581, 0, "Vocacional", "Prática Simulada", 0, {0}, 0)
        End If

        ' Same five disciplines as 470, under third argument 34 and key 471.
        If Me.CriaCurriculoOficial("Vocacional - Secundário", "Portaria n.º 276/2013", 34, 2, 471, False, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(471, 168, 0, "Geral", "", 0, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(471, 582, 0, "Geral", "", 0, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(471, 20, 0, "Geral", "", 0, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(471, 65, 0, "Complementar", "", 0, {0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(471, 581, 0, "Vocacional", "Prática Simulada", 0, {0, 0}, 0)
        End If

        ' Third argument 35 and key 472, with three-zero arrays.
        If Me.CriaCurriculoOficial("Vocacional - Secundário", "Portaria n.º 276/2013", 35, 2, 472, False, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(472, 168, 0, "Geral", "", 0, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(472, 582, 0, "Geral", "", 0, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(472, 20, 0, "Geral", "", 0, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(472, 65, 0, "Complementar", "", 0, {0, 0, 0}, 0)
            Me.CriaMatrizEDistribuicaoCurricular(472, 581, 0, "Vocacional", "Prática Simulada", 0, {0, 0, 0}, 0)
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2012.174"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #7/29/2014 12:48 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
