' Registers ten subjects and then six vocational course curricula, with each subject attached to
' each course's matrix. Run forwards to the inherited MotherRun, while ChildRun holds the data.
' ChildRun first creates the subjects through CriaDisciplina. It then calls
' CriarCursoProfissionalizante for six course ids and, only when that call returns True, adds
' twelve matrix rows through CriaMatrizEDistribuicaoCurricular. The subject calls run ahead of the
' rows that reference their ids. Bd, CreatedOn and Version identify this step through IUpdateBD.
Imports System
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Regular_2012227
    Inherits RegularHelper

    Implements IUpdateBD

    ''' <summary>
    ''' Constant selector exposed through IUpdateBD; both update classes shown return BdItem.BI.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.BI
        End Get
    End Property

    ''' <summary>
    ''' Fixed timestamp rather than the current time, so every read returns the same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 8, 27, 10, 40, 0)
        End Get
    End Property
    ''' <summary>
    ''' Interface entry point: the school key passes unchanged to the inherited MotherRun from
    ''' RegularHelper.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Every id, name and number below is a literal. The course blocks gate their rows on the
    ''' Boolean returned by the course creation call.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Ten subjects with ids 859 to 868, each given a full name, a short name and an
        ' abbreviation, then the same 1 and True; 868 is listed first but numbered last.
        CriaDisciplina(868, "Portefólio", "Porte.", "P.", 1, True)
        CriaDisciplina(859, "Balanço de Competências", "Balan. Comp.", "B.C.", 1, True)
        CriaDisciplina(860, "Igualdade de Oportunidades", "Igual. Opo.", "I.O.", 1, True)
        CriaDisciplina(861, "Procura Ativa de Emprego", "Proc. Ativa Emprego", "P.A.E.", 1, True)
        CriaDisciplina(862, "Legislação Laboral", "Leg. Lab.", "L.L.", 1, True)
        CriaDisciplina(863, "Empreendedorismo", "Empree.", "E.", 1, True)
        CriaDisciplina(864, "Linguagem e Comunicação", "Ling. Com.", "L.C.", 1, True)
        CriaDisciplina(865, "Linguagem e Comunicação - Língua Estrangeira Inglês", "Ling. Est. Ing.", "L.C.L.E.I.", 1, True)
        CriaDisciplina(866, "Matemática para a Vida", "Mat. Vida", "M.P.V.", 1, True)
        CriaDisciplina(867, "Cidadania e Empregabilidade", "Cid. Emp.", "C.E.", 1, True)

        ' The first argument of every row in this block repeats the course id passed third here
        ' (563). The fourth argument 43 pairs with the two-element arrays in those rows. A False
        ' return skips all twelve rows for this course.
        If CriarCursoProfissionalizante("Trabalhado Social e Orientação", "Agente em Geriatria", 563, 43) Then
            ' Rows fall into two groups by fourth argument. Six integration rows have
            ' sixth-argument values 25+50+25+50+25+25 = 200, and six base rows have
            ' 150+50+150+150+150+96 = 746, giving 946 per course.
            CriaMatrizEDistribuicaoCurricular(563, 868, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 859, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 860, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 861, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 862, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 863, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 864, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 865, Nothing, "Formação Base", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 866, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            ' Ids 71 and 20 are not created in this step, unlike the other ten subject ids used in
            ' the block.
            CriaMatrizEDistribuicaoCurricular(563, 71, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 867, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(563, 20, Nothing, "Formação Base", "", 96, {0, 0}, 0)
        End If
        ' Same course names as the block above but a separate id, 564, and fourth argument 44.
        ' Every row here passes a three-element array, one longer than in the 43 blocks, while the
        ' subjects and sixth-argument values stay the same.
        If CriarCursoProfissionalizante("Trabalhado Social e Orientação", "Agente em Geriatria", 564, 44) Then
            CriaMatrizEDistribuicaoCurricular(564, 868, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 859, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 860, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 861, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 862, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 863, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 864, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 865, Nothing, "Formação Base", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 866, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 71, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 867, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(564, 20, Nothing, "Formação Base", "", 96, {0, 0, 0}, 0)
        End If

        ' Second course pair follows the same pattern: 565 with 43 and two-element arrays, then
        ' 566 with 44 and three-element arrays, each using the same twelve subject rows.
        If CriarCursoProfissionalizante("Floricultura e Jardinagem", "Operador/a de Jardinagem", 565, 43) Then
            CriaMatrizEDistribuicaoCurricular(565, 868, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 859, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 860, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 861, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 862, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 863, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 864, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 865, Nothing, "Formação Base", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 866, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 71, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 867, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(565, 20, Nothing, "Formação Base", "", 96, {0, 0}, 0)
        End If
        ' Only the course id, the fourth argument and the array length differ from the 565 block.
        ' Editing a subject or value in one block without the other makes the two variants
        ' diverge.
        If CriarCursoProfissionalizante("Floricultura e Jardinagem", "Operador/a de Jardinagem", 566, 44) Then
            CriaMatrizEDistribuicaoCurricular(566, 868, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 859, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 860, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 861, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 862, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 863, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 864, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 865, Nothing, "Formação Base", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 866, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 71, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 867, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(566, 20, Nothing, "Formação Base", "", 96, {0, 0, 0}, 0)
        End If

        ' Third pair, ids 567 and 568, repeats the same twelve rows, so six course ids receive 72
        ' rows in total when every creation call returns True.
        If CriarCursoProfissionalizante("Comércio", "Operador/a de Armazenagem", 567, 43) Then
            CriaMatrizEDistribuicaoCurricular(567, 868, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 859, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 860, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 861, Nothing, "Formação para a Integração", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 862, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 863, Nothing, "Formação para a Integração", "", 25, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 864, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 865, Nothing, "Formação Base", "", 50, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 866, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 71, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 867, Nothing, "Formação Base", "", 150, {0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(567, 20, Nothing, "Formação Base", "", 96, {0, 0}, 0)
        End If
        ' Last block; like the other 44 variants, it passes three-element arrays.
        If CriarCursoProfissionalizante("Comércio", "Operador/a de Armazenagem", 568, 44) Then
            CriaMatrizEDistribuicaoCurricular(568, 868, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 859, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 860, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 861, Nothing, "Formação para a Integração", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 862, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 863, Nothing, "Formação para a Integração", "", 25, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 864, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 865, Nothing, "Formação Base", "", 50, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 866, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 71, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 867, Nothing, "Formação Base", "", 150, {0, 0, 0}, 0)
            CriaMatrizEDistribuicaoCurricular(568, 20, Nothing, "Formação Base", "", 96, {0, 0, 0}, 0)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the class name suffix, with a dot inserted after the first four digits: 2012227
    ''' becomes 2012.227.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.227"
    End Function
End Class
End Namespace
