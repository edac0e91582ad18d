Imports InovarMais.Core

Namespace LorroTix

    ''' <summary>
    ''' Creates "Assistente Administrativo/a" twice, as codes 625 and 626 with course types 19 and
    ''' 20. Both share area 346 and CEF code 346034.
    ''' </summary>
    Friend Class Profij_201326 : Inherits ProfijHelper : Implements IUpdateBD

        ''' <summary>
        ''' Tells the IUpdateBD contract that this update works on the InovarDb item of BdItem. The
        ''' value is a fixed member, so every read returns the same item.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        ''' <summary>
        ''' Builds a new Date from literal parts on each read, so callers always get the same
        ''' moment, set at noon with zero seconds.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 12, 14, 12, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run has no logic of its own. All the work goes through the inherited MotherRun, which
        ''' gets the same pkEscola unchanged.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Creates two curricula that share their name, area, CEF code and certifying entity. They
        ''' differ only in internal code, course type and hours. Each course's eleven matrix entries
        ''' are guarded by that course's own creation call.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' These locals feed both courses. Editing nome, nomeArea, pkArea, codigoCef or
            ' pkEntidadeCertificadora changes both curricula. The codes and course types are kept
            ' apart with the suffixes 1 and 2.
            Dim codigoInterno1 As Integer = 625
            Dim codigoInterno2 As Integer = 626
            Dim nome As String = "Assistente Administrativo/a"
            Dim nomeArea As String = "Secretariado e Trabalho Administrativo"
            Dim pkArea As Integer = 346
            Dim pkTipoCurso1 As Integer = 19
            Dim pkTipoCurso2 As Integer = 20
            Dim codigoCef As Integer = 346034
            Dim pkEntidadeCertificadora As Integer = 1

            ' The matrix for code 625 is built only when CriaCurriculosProfij_52_2016 returns
            ' True.
            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno1, pkTipoCurso1, codigoCef, pkEntidadeCertificadora) Then
                ' Sociocultural sums to 160+4×120+80+160+30+120 = 1030, the same as the other type
                ' 19 steps.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 160, pkTipoCurso1)
                ' Entries 2 to 5 pass 21 as the sixth argument, and every other entry passes 0.
                ' They stay in the same Línguas group as entries 1 and 6.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 120, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 80, pkTipoCurso1)
                ' For type 19, the Cidadania e Sociedade entries 7 to 9 add up to 160+30+120 =
                ' 310.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 160, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso1)
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 120, pkTipoCurso1)
                ' Entry numbers run from 1 to 11 without gaps. Each entry number pairs with the
                ' same subject code in both courses, so matching rows can be compared line by
                ' line.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 10, 65, "Cientifica", "Ciências Básicas", 0, 180, pkTipoCurso1)
                ' Subject 530 takes entry 11 in both courses of this step. For type 19 it gives
                ' Cientifica 180+120 = 300.
                CriaMatrizEDistribuicaoCurricular(codigoInterno1, 11, 530, "Cientifica", "Ciências Básicas", 0, 120, pkTipoCurso1)
            End If

            ' Runs whatever the first call returned, so 626 can exist without 625.
            If CriaCurriculosProfij_52_2016(nome, nomeArea, pkArea, codigoInterno2, pkTipoCurso2, codigoCef, pkEntidadeCertificadora) Then
                ' Type 20 Sociocultural sums to 50+4×40+20+20+30+40 = 320.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 50, pkTipoCurso2)
                ' For type 20, entries 2 to 5 carry 40 hours each, 160 in all. That is a third of
                ' the 120 per entry used for type 19.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 3, 14, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 4, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 5, 16, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 40, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 20, pkTipoCurso2)
                ' For type 20, Cidadania e Sociedade gives 20+30+40 = 90. Entry 8 keeps 30 in both
                ' courses, and it is the only entry whose hours match across the two.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 20, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, pkTipoCurso2)
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 40, pkTipoCurso2)
                ' Entries 10 and 11 make up the whole Cientifica component. Both fall under
                ' Ciências Básicas in each course.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 10, 65, "Cientifica", "Ciências Básicas", 0, 50, pkTipoCurso2)
                ' Subject 530 with 25 here gives Cientifica 50+25 = 75.
                CriaMatrizEDistribuicaoCurricular(codigoInterno2, 11, 530, "Cientifica", "Ciências Básicas", 0, 25, pkTipoCurso2)
            End If

        End Sub


        ''' <summary>
        ''' Returns a fixed literal. Its digits match the class name, with a dot placed after the
        ''' first four.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.26" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
