' Creates a course with internal codes 591 (pkTipoCurso 19) and 592 (pkTipoCurso 20), sharing
' name, area and CEF code, in the same pattern as Profij_201319. The inherited
' CriaCurriculosProfij_52_2016 runs once per variant, and its True result gates that variant's
' eleven curriculum matrix entries. The variants are handled independently, so one can gain
' entries while the other does not. Run hands control to the inherited MotherRun, and ChildRun
' does not read pkEscola.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Profij_201324 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' Returns the same value as Profij_201325.CreatedOn.
                Return New Date(2016, 9, 19, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim codigoInterno1 As Integer = 591
            Dim codigoInterno2 As Integer = 592
            Dim nome As String = "Pasteleiro/a - Padeiro/a"
            Dim nomeArea As String = "Indústrias Alimentares"
            Dim pkArea As Integer = 541
            Dim pkTipoCurso1 As Integer = 19
            Dim pkTipoCurso2 As Integer = 20
            Dim codigoCef As Integer = 541099
            Dim pkEntidadeCertificadora As Integer = 1

            ' Positions 1 to 10 carry the same disciplines and arguments as the 583 variant in
            ' Profij_201319. Only position 11 differs, with discipline 31 and 0 as the sixth
            ' argument, and there are no positions 12 to 14.
            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno1, pkTipoCurso1, codigoCef, pkEntidadeCertificadora) Then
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
                ' Example: position 11 here is discipline 31 with a seventh argument of 120, while
                ' the second variant uses discipline 431 with 25.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 11, 31, "Cientifica", "Ciências Básicas", 0, 120, pkTipoCurso1)
            End If

            ' Positions 1 to 10 mirror the 584 variant in Profij_201319, including its lowered
            ' seventh arguments (50, 40, 40, 40, 40, 20, 20, 30, 40, 50).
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
                ' This is the only call in this file with discipline 431; Profij_201328 also uses
                ' 431, at its position 12.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 11, 431, "Cientifica", "Ciências Básicas", 0, 25, pkTipoCurso2)
            End If


        End Sub


        Public Overrides Function Version() As String
            Return "2013.24" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
