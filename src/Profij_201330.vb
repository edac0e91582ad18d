' Creates one course, internal code 652 with pkTipoCurso 19, through CriaCurso_CriadorDeCriancas.
' ChildRun calls that method, which adds the eleven curriculum matrix entries only when the
' inherited CriaCurriculosProfij_52_2016 returns True. Run hands control to the inherited
' MotherRun; pkEscola is not passed on, so the arguments sent do not depend on it.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Profij_201330 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 8, 27, 16, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            CriaCurso_CriadorDeCriancas()

        End Sub


        ''' <summary>
        ''' The method takes no parameters and uses only local values, so it passes the same
        ''' arguments whether it is reached from ChildRun or called directly, since it is Public.
        ''' </summary>
        Public Sub CriaCurso_CriadorDeCriancas()

            Dim codigoInterno As Integer = 652
            Dim nome As String = "Cuidador/a de Crianças e Jovens"
            Dim nomeArea As String = "Serviços de Apoio a Crianças e Jovens"
            Dim pkArea As Integer = 761
            Dim pkTipoCurso As Integer = 19
            Dim codigoCef As Integer = 761361
            Dim pkEntidadeCertificadora As Integer = 1

            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno, pkTipoCurso, codigoCef, pkEntidadeCertificadora) Then
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 160, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 80, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 160, pkTipoCurso)
                ' Positions 8 and 9 hold disciplines 20 and 73, the reverse of Profij_201319,
                ' Profij_201324 and Profij_201325, where 73 is at position 8 and 20 at position 9.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 8, 20, "Sociocultural", "Cidadania e Sociedade", 0, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 9, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso)
                ' The Cientifica group (positions 10 and 11, disciplines 65 and 31) matches the
                ' 591 variant of Profij_201324 in every argument.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 10, 65, "Cientifica", "Ciências Básicas", 0, 180, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 11, 31, "Cientifica", "Ciências Básicas", 0, 120, pkTipoCurso)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2013.30" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class

End Namespace
