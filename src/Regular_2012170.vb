' Update step 2012.170 that registers four official curricula under Portaria nº60/2012 in the
' Inovar database, each followed by two matrix lines. The four blocks differ only in name, in the
' third argument (7 to 10) and in the curriculum key (460 to 463); Run delegates to MotherRun.
Namespace LorroTix
Friend Class Regular_2012170
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The matrix lines run only when CriaCurriculoOficial returns True, and their first
        ' argument must repeat the key passed here as the fifth argument (460).
        If Me.CriaCurriculoOficial("Programa Cidadania-Sócio Educativo", "Portaria nº60/2012", 7, 5, 460, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(460, 168, 0, "", "", 0, {0}, 0)
            'Civica
            Me.CriaMatrizEDistribuicaoCurricular(460, 5, 0, "", "", 0, {0}, 0)
        End If

        If Me.CriaCurriculoOficial("Programa Despiste e Orientação Vocacional", "Portaria nº60/2012", 8, 5, 461, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(461, 168, 0, "", "", 0, {0}, 0)
            'Civica
            Me.CriaMatrizEDistribuicaoCurricular(461, 5, 0, "", "", 0, {0}, 0)
        End If

        If Me.CriaCurriculoOficial("Programa Cidadania-Pré Profissionalização", "Portaria nº60/2012", 9, 5, 462, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(462, 168, 0, "", "", 0, {0}, 0)
            'Civica
            Me.CriaMatrizEDistribuicaoCurricular(462, 5, 0, "", "", 0, {0}, 0)
        End If

        ' Disciplines 168 and 5 go into each curriculum with zero hours, empty group names and a
        ' single-entry zero array.
        If Me.CriaCurriculoOficial("Programa Cidadania-Ocupacional", "Portaria nº60/2012", 10, 5, 463, True, 0, 0) Then
            'Matriz
            Me.CriaMatrizEDistribuicaoCurricular(463, 168, 0, "", "", 0, {0}, 0)
            'Civica
            Me.CriaMatrizEDistribuicaoCurricular(463, 5, 0, "", "", 0, {0}, 0)
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2012.170"
    End Function

    Public ReadOnly Property Bd As Inovarmais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Inovarmais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #7/18/2014 2:50 PM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
