' Creates one course in two variants under the same name, area and CEF code: internal code 583
' with pkTipoCurso 19 and internal code 584 with pkTipoCurso 20. For each variant the inherited
' CriaCurriculosProfij_52_2016 is called first, and only when it returns True are fourteen
' curriculum matrix entries added, numbered 1 to 14 in the second argument. The variants are
' independent: if the first call returns False, the second variant is still attempted. Run hands
' control to the inherited MotherRun, and ChildRun does not read pkEscola.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Profij_201319 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 8, 29, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Profij_201323 later updates courses with internal codes 583 and 584 whose
            ' FK_CEFAreaFormacao is 811311, the same value passed here as codigoCef.
            Dim codigoInterno1 As Integer = 583
            Dim codigoInterno2 As Integer = 584
            Dim nome As String = "Empregado/a de Restaurante/Bar"
            Dim nomeArea As String = "Hotelaria e Restauração"
            Dim pkArea As Integer = 811
            Dim pkTipoCurso1 As Integer = 19
            Dim pkTipoCurso2 As Integer = 20
            Dim codigoCef As Integer = 811311
            Dim pkEntidadeCertificadora As Integer = 1

            ' The Boolean result gates the matrix calls, so a False leaves this variant without
            ' new entries; each matrix call repeats codigoInterno1 and pkTipoCurso1, the same
            ' values given to the creating call.
            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno1, pkTipoCurso1, codigoCef, pkEntidadeCertificadora) Then
                ' Positions 1 to 9 are in the Sociocultural group and 10 to 14 in Cientifica.
                ' Disciplines 13 to 16 appear in both groups, and those eight calls alone pass 21
                ' as the sixth argument, while the rest pass 0.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 160, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 80, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 160, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 10, 65, "Cientifica", "Ciências Básicas", 0, 180, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 11, 13, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 12, 14, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 13, 15, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 14, 16, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso1)


            End If

            ' The second variant repeats the same positions and disciplines but lowers the seventh
            ' argument at most positions, e.g. from 160 to 50 at position 1. Position 8 keeps 30,
            ' and positions 11 to 14 keep 120.
            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno2, pkTipoCurso2, codigoCef, pkEntidadeCertificadora) Then
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 50, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 20, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 20, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 10, 65, "Cientifica", "Ciências Básicas", 0, 50, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 11, 13, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 12, 14, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 13, 15, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 14, 16, "Cientifica", "Ciências Básicas", 21, 120, pkTipoCurso2)

            End If


        End Sub


        Public Overrides Function Version() As String
            Return "2013.19" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
