' Creates a course with internal code 648 and pkTipoCurso 21, and only if the inherited
' CriaCurriculosProfij_52_2016 returns True does it add the twelve curriculum matrix entries
' numbered 1 to 12. Run hands control to the inherited MotherRun, and ChildRun does not read
' pkEscola.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Profij_201328 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 7, 30, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim codigoInterno As Integer = 648
            Dim nome As String = "Técnico/a de Proteção Civil"
            Dim nomeArea As String = "Proteção de Pessoas e Bens"
            Dim pkArea As Integer = 861
            ' This is the only course in these classes created with pkTipoCurso 21; the others use
            ' 19 or 20.
            Dim pkTipoCurso As Integer = 21
            Dim codigoCef As Integer = 861264
            Dim pkEntidadeCertificadora As Integer = 1

            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno, pkTipoCurso, codigoCef, pkEntidadeCertificadora) Then
                ' The seventh arguments run higher than in the type 19 variants, e.g. 275 at
                ' position 1 against 160 there.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 275, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 100, pkTipoCurso)
                ' Disciplines 534 here and 535 at position 10 are the keys Profij_201301 creates
                ' with CriaDisciplina when it retires 521 and 522. They take the place of 72 and
                ' 65, which the type 19 classes use at these positions.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 7, 534, "Sociocultural", "Cidadania e Sociedade", 0, 100, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 8, 23, "Sociocultural", "Cidadania e Sociedade", 0, 100, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 180, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 10, 535, "Cientifica", "Ciências Básicas", 0, 200, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 11, 70, "Cientifica", "Ciências Básicas", 0, 100, pkTipoCurso)
                ' Position 12 uses discipline 431, otherwise seen only in the 592 variant of
                ' Profij_201324.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 12, 431, "Cientifica", "Ciências Básicas", 0, 100, pkTipoCurso)
            End If

        End Sub

        Public Overrides Function Version() As String
            Return "2013.28" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
