' Creates a single course variant, internal code 619 with pkTipoCurso 19. Only when the inherited
' CriaCurriculosProfij_52_2016 returns True does it add the eleven curriculum matrix entries,
' numbered 1 to 11. Run hands control to the inherited MotherRun, and ChildRun ignores pkEscola.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Profij_201325 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' Same value as Profij_201324.CreatedOn.
                Return New Date(2016, 9, 19, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim codigoInterno As Integer = 619
            Dim nome As String = "Operador/a de Distribuição"
            Dim nomeArea As String = "Comércio"
            Dim pkArea As Integer = 341
            Dim pkTipoCurso As Integer = 19
            ' Profij_201327 later changes FK_CEFAreaFormacao from this same value, 341339, to
            ' 346034, but its WHERE clause selects only internal codes 625 and 626, so a course
            ' created here under 619 is not among them.
            Dim codigoCef As Integer = 341339
            Dim pkEntidadeCertificadora As Integer = 1

            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno, pkTipoCurso, codigoCef, pkEntidadeCertificadora) Then
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 160, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 80, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 160, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 120, pkTipoCurso)
                ' Positions 1 to 9 match the type 19 pattern of the other Profij classes. The
                ' Cientifica group differs: it uses the area labels Matemática Aplicada and
                ' Actividades Económicas instead of Ciências Básicas, and discipline 68 at
                ' position 11.
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 10, 65, "Cientifica", "Matemática Aplicada", 0, 180, pkTipoCurso)
                CriaMatrizEDistribuicaoCurricular(codigoInterno, 11, 68, "Cientifica", "Actividades Económicas", 0, 120, pkTipoCurso)
            End If

        End Sub


        Public Overrides Function Version() As String
            Return "2013.25" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
