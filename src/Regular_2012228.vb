' Adds four official curricula, each gated on CriaCurriculoOficial returning True before two
' matrix rows are attached to its id; Run again forwards to MotherRun.
Imports System
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Regular_2012228
    Inherits RegularHelper

    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.BI
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' Twenty minutes later than the value in Regular_2012227.
            Return New DateTime(2015, 8, 27, 11, 0, 0)
        End Get
    End Property
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The fifth argument (569) reappears as the first argument of its rows. The four calls
        ' differ only in name and in this id.
        If CriaCurriculoOficial("Programa Socioeducativo", "Portaria nº 75/2014 de 18 de Novembro", 26, 5, 569, True, 2015, Nothing) Then
            ' Passes Nothing as the sixth argument and a one-element array; every curriculum gets
            ' subject ids 168 and 5.
            CriaMatrizEDistribuicaoCurricular(569, 168, Nothing, "", "", Nothing, {0}, 0)
            CriaMatrizEDistribuicaoCurricular(569, 5, Nothing, "", "", Nothing, {0}, 0)
        End If
        If CriaCurriculoOficial("Programa Despiste e Orientação Vocacional", "Portaria nº 75/2014 de 18 de Novembro", 26, 5, 570, True, 2015, Nothing) Then
            CriaMatrizEDistribuicaoCurricular(570, 168, Nothing, "", "", Nothing, {0}, 0)
            CriaMatrizEDistribuicaoCurricular(570, 5, Nothing, "", "", Nothing, {0}, 0)
        End If
        If CriaCurriculoOficial("Programa Pré-Profissionalização", "Portaria nº 75/2014 de 18 de Novembro", 26, 5, 571, True, 2015, Nothing) Then
            CriaMatrizEDistribuicaoCurricular(571, 168, Nothing, "", "", Nothing, {0}, 0)
            CriaMatrizEDistribuicaoCurricular(571, 5, Nothing, "", "", Nothing, {0}, 0)
        End If
        If CriaCurriculoOficial("Programa Ocupacional", "Portaria nº 75/2014 de 18 de Novembro", 26, 5, 572, True, 2015, Nothing) Then
            CriaMatrizEDistribuicaoCurricular(572, 168, Nothing, "", "", Nothing, {0}, 0)
            CriaMatrizEDistribuicaoCurricular(572, 5, Nothing, "", "", Nothing, {0}, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the class name: 2012228 becomes 2012.228.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.228"
    End Function

End Class
End Namespace
