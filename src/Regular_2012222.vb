' Registers four official curricula under the same ordinance text through the inherited
' CriaCurriculoOficial. The third argument runs from 7 to 10 and the curriculum ids from 559 to
' 562. Matrix and distribution entries are added only when CriaCurriculoOficial returns True, with
' two entries per curriculum using 168 and 5 as the second argument. Run forwards to MotherRun,
' and this work lives in ChildRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012222
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 8, 7, 12, 3, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The curriculum id passed as the fifth argument is repeated as the first argument of both
        ' matrix calls below, so any change to it must be made in all three places.
        If CriaCurriculoOficial("Programa Socioeducativo", "Portaria nº 75/2014 de 18 de Novembro", 7, 5,
                                559, True, 2015, 0) Then
            CriaMatrizEDistribuicaoCurricular(559, 168, 0, "", "", 0, New Double() {0}, 0)
            CriaMatrizEDistribuicaoCurricular(559, 5, 0, "", "", 0, New Double() {0}, 0)
        End If

        If CriaCurriculoOficial("Programa Despiste e Orientação Vocacional", "Portaria nº 75/2014 de 18 de Novembro", 8, 5,
                                560, True, 2015, 0) Then
            CriaMatrizEDistribuicaoCurricular(560, 168, 0, "", "", 0, New Double() {0}, 0)
            CriaMatrizEDistribuicaoCurricular(560, 5, 0, "", "", 0, New Double() {0}, 0)
        End If

        If CriaCurriculoOficial("Programa Pré-Profissionalização", "Portaria nº 75/2014 de 18 de Novembro", 9, 5,
                                561, True, 2015, 0) Then
            CriaMatrizEDistribuicaoCurricular(561, 168, 0, "", "", 0, New Double() {0}, 0)
            CriaMatrizEDistribuicaoCurricular(561, 5, 0, "", "", 0, New Double() {0}, 0)
        End If

        If CriaCurriculoOficial("Programa Ocupacional", "Portaria nº 75/2014 de 18 de Novembro", 10, 5,
                                562, True, 2015, 0) Then
            CriaMatrizEDistribuicaoCurricular(562, 168, 0, "", "", 0, New Double() {0}, 0)
            CriaMatrizEDistribuicaoCurricular(562, 5, 0, "", "", 0, New Double() {0}, 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns the same digits as the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.222"
    End Function

End Class
End Namespace
