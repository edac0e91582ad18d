' Database update step that closes non-official courses of two levels, fills missing evaluation
' types on distribution rows from their course, then registers three vocational curricula with
' their matrices and subject distributions. The two SQL updates run before the curricula are
' created, so a type is copied only onto distribution rows that already exist at that point. Each
' block of matrix calls is guarded by the Boolean result of CriaCurriculoOficial. Its first
' argument repeats the fifth argument of that call, which ties the entries to that curriculum.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Regular_2012134
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Me.SetFinalSchoolYearToVoc()

        Me.FillTipoAvaliacaoCEF()

        'Vocacional 2 ciclo
        If Me.CriaCurriculoOficial("Vocacional - 2º Ciclo", "Portaria n.º 292-A/2012", 30, 2, 399, False, 0, 0) Then

            ' New Double(0) {} is a one-element array holding 0, and every call in this file
            ' passes it.
            Me.CriaMatrizEDistribuicaoCurricular(399, 168, 0, "Geral", "", 135, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(399, 5, 0, "Geral", "", 135, New Double(0) {}, 2)

            ' Subject 13 is the only Geral entry in this block with a non-zero third argument, 21,
            ' where the 3º Ciclo blocks use 22.
            Me.CriaMatrizEDistribuicaoCurricular(399, 13, 21, "Geral", "", 65, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(399, 20, 0, "Geral", "", 65, New Double(0) {}, 2)

            Me.CriaMatrizEDistribuicaoCurricular(399, 29, 0, "Complementar", "", 130, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(399, 30, 0, "Complementar", "", 130, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(399, 31, 0, "Complementar", "", 130, New Double(0) {}, 2)

        End If

        'Vocacional 3 ciclo
        If Me.CriaCurriculoOficial("Vocacional - 3º Ciclo", "Portaria n.º 292-A/2012", 31, 2, 400, False, 0, 0) Then

            Me.CriaMatrizEDistribuicaoCurricular(400, 168, 0, "Geral", "", 110, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 5, 0, "Geral", "", 110, New Double(0) {}, 2)

            Me.CriaMatrizEDistribuicaoCurricular(400, 13, 22, "Geral", "", 65, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 20, 0, "Geral", "", 65, New Double(0) {}, 2)

            Me.CriaMatrizEDistribuicaoCurricular(400, 29, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 30, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 31, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 431, 0, "Complementar", "", 180, New Double(0) {}, 2)
            ' Subjects 14, 15 and 16 share the third argument 24 and the same 180 figure as the
            ' other Complementar entries of this block.
            Me.CriaMatrizEDistribuicaoCurricular(400, 14, 24, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 15, 24, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(400, 16, 24, "Complementar", "", 180, New Double(0) {}, 2)

        End If

        'Vocacional 3 ciclo
        If Me.CriaCurriculoOficial("Vocacional - 3º Ciclo", "Portaria n.º 292-A/2012", 32, 2, 401, False, 0, 0) Then

            ' Curriculum 401 receives the same entries as 400, differing only in its id and in the
            ' 32 passed to CriaCurriculoOficial instead of 31.
            Me.CriaMatrizEDistribuicaoCurricular(401, 168, 0, "Geral", "", 110, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 5, 0, "Geral", "", 110, New Double(0) {}, 2)

            Me.CriaMatrizEDistribuicaoCurricular(401, 13, 22, "Geral", "", 65, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 20, 0, "Geral", "", 65, New Double(0) {}, 2)

            Me.CriaMatrizEDistribuicaoCurricular(401, 29, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 30, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 31, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 431, 0, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 14, 24, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 15, 24, "Complementar", "", 180, New Double(0) {}, 2)
            Me.CriaMatrizEDistribuicaoCurricular(401, 16, 24, "Complementar", "", 180, New Double(0) {}, 2)

        End If

    End Sub

    ''' <summary>
    ''' Sets the end school year equal to the start for courses at levels 28 and 29 that are not
    ''' marked official, stamping ModifiedBy with MyBase.By and ModifiedOn with the server clock; a
    ''' rerun rewrites the same years but refreshes the stamps.
    ''' </summary>
    Private Sub SetFinalSchoolYearToVoc()
        SQL.X(InovarMais.Core.Shared.BdItem.regular, "UPDATE C_Curso SET AnoLectivoFim = AnoLectivoInicio, ModifiedBy = '" & MyBase.By & "', ModifiedOn = GETDATE() WHERE FK_NivelEnsino IN (28, 29) AND CursoOficial = 0", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Copies the course evaluation type onto each distribution row reached through
    ''' C_MatrizCurricular, for the listed levels only. ISNULL turns a null type into 0, so null and
    ''' zero are both treated as missing. Rows already set are left alone, so a second run touches
    ''' only rows that are still empty.
    ''' </summary>
    Private Sub FillTipoAvaliacaoCEF()
        SQL.X(InovarMais.Core.Shared.BdItem.regular, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = C_Curso.FK_TipoAvaliacao, ModifiedBy = '" & MyBase.By & "', ModifiedOn = GETDATE() FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular WHERE ISNULL(C_DistribuicaoCurricular.FK_TipoAvaliacao, 0) = 0 AND FK_NivelEnsino IN (14, 15, 16, 17, 23, 24, 25, 27)", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.134"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 6, 15, 49, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
