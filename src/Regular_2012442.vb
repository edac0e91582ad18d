' Creates four secondary-school course definitions, numbered 697 to 700, together with their
' subject matrix rows, one distribution per matrix row and per-type option limits. This is a
' database update that plugs into IUpdateBD. Run passes the school key on to the inherited
' MotherRun. ChildRun first looks up three language-group keys and seven type keys by designation,
' then works through the four courses one after another. A course block is skipped when
' VerificaSeCursoExiste reports the course present. Otherwise it creates the course, then its
' matrix rows, then their distributions, and last sends a seven-statement INSERT batch to the
' Aluno database.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Fulfils the IUpdateBD contract with a fixed target database, a fixed creation timestamp and a
''' version string, and does its data work in the ChildRun override of RegularHelper. The class
''' holds no fields. All working state lives in ChildRun locals, so every run repeats the lookups
''' instead of reusing values from an earlier call.
''' </summary>
Friend Class Regular_2012442
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Always reports the Aluno database as this update's target, even though ChildRun also reads
    ''' the three language-group keys from the Geral database.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Aluno
        End Get
    End Property

    ''' <summary>
    ''' Builds a constant timestamp on each read, so every read returns an equal value that does not
    ''' depend on when the update actually runs or how often it is queried.
    ''' </summary>
    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2023, 10, 12, 11, 11, 0)
        End Get
    End Property

    ''' <summary>
    ''' Interface entry point that does no work of its own; it hands pkEscola unchanged to the
    ''' inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Made of four independent guarded blocks, one per course number, that all share the lookups
    ''' at the top. Those lookups run every time, even when all four courses already exist.
    ''' Variables declared with Dim inside each If are scoped to that block, which is why every
    ''' block can reuse the same local names, such as pkFinalCurso1 or pk_m_812_10_geral, without
    ''' clashing with another block.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Passed unchanged as the second argument of every CriaCursoSecundario call below, so all
        ' four courses receive the same value; change it here to change all four.
        Dim Designacao As String = "Decreto-Lei n.º 55/2018"
        Dim Cmd As String

        ' Template with a {0} placeholder already wrapped in single quotes. String.Format inserts
        ' each designation literal into it, and none of the literals below contains an apostrophe,
        ' so the quoted string stays intact. Cmd is later overwritten with a second template and
        ' then reused for the four INSERT batches.
        Cmd = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"

        ' Keys of the three language groups. Each is passed as the last argument of
        ' CriaMatrizSecundario for the rows with ids 13, 14, 15, 16 and 857, one copy of those
        ' five ids per group, while every other matrix row passes 0 in that position.
        Dim LE1 As Integer
        Dim LE2 As Integer
        Dim LE3 As Integer
        ' Declared alongside the language keys but filled further down from
        ' C_TipoDisciplinaSecundario in the Aluno database, in the same way as the TpD type keys.
        Dim ORelg As Integer

        ' Read from the Geral database, unlike the type keys further down, which come from Aluno.
        ' Each result is taken through FirstCell(Of Integer). LE2 and LE3 repeat the same pattern
        ' and differ only in the designation that is formatted into the template.
        LE1 = SQL.Q([Shared].BdItem.Geral, String.Format(Cmd, "Língua Estrangeira I"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        LE2 = SQL.Q([Shared].BdItem.Geral, String.Format(Cmd, "Língua Estrangeira II"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        LE3 = SQL.Q([Shared].BdItem.Geral, String.Format(Cmd, "Língua Estrangeira III"), SQL.EmptyParam).FirstCell(Of Integer)(0)

        ' Cmd is overwritten with the second template, now aimed at C_TipoDisciplinaSecundario;
        ' the three language keys are already resolved, so the first template is no longer needed.
        Cmd = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"

        ' Type keys used in two places: as the third argument of CriaDistribuicaoSec and as
        ' Fk_TipoDisciplina or Fk_TipoDisciplinaConjunto in the option batches, so both uses see
        ' the same key values.
        Dim TpDObr As Integer
        Dim TpDLgE As Integer
        Dim TpDEspOb As Integer
        Dim TpDEspA As Integer
        Dim TpDEspB As Integer
        Dim TpDEspC As Integer

        ' Each type lookup goes to the Aluno database, and its designation literal has to match
        ' the stored Designacao value for the lookup to find a row.
        TpDObr = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Geral Obrigatoria"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        TpDLgE = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Geral Língua Estrangeira"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        TpDEspOb = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Especifica Obrigatoria"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        ' The variable letters are shifted from the designations. TpDEspA holds the key for
        ' 'Especifica B', TpDEspB the key for 'Especifica C', and TpDEspC the key for 'Especifica
        ' D'. Every later use goes through the variable, so read A, B and C below as those
        ' designations.
        TpDEspA = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Especifica B"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        TpDEspB = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Especifica C"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        TpDEspC = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Especifica D"), SQL.EmptyParam).FirstCell(Of Integer)(0)
        ' ORelg is the type given to the two matrix rows with ids 12 and 1006 in every course. It
        ' also gets a row of its own in every option batch.
        ORelg = SQL.Q([Shared].BdItem.Aluno, String.Format(Cmd, "Orientacao Religiosa"), SQL.EmptyParam).FirstCell(Of Integer)(0)


        ' Guard for each course: when VerificaSeCursoExiste(697) is True, the whole block is
        ' skipped, option batch included, so rerunning the update leaves an existing course as it
        ' is. The same number is passed to CriaCursoSecundario on the next line, so the two
        ' literals must change together.
        If VerificaSeCursoExiste(697) = False Then
            ' Returns the new course key. Every matrix call and the option batch in this block
            ' depend on it, which is why this call must come first in the block.
            Dim pkFinalCurso1 = CriaCursoSecundario("Curso Científico-Humanístico de Ciências e Tecnologias - Plano de inovação", Designacao, 697)

            ' In the matrix rows, the second argument is an id. The third runs 1, 2, 3 in call
            ' order with no gaps, up to 55. The fourth is 'Geral' for positions 1 to 20 and
            ' 'Específica' from 21 on. The digits in the local names do not follow the second
            ' argument (this row passes 168), so go by the arguments.
            Dim pk_m_812_10_geral = CriaMatrizSecundario(pkFinalCurso1, 168, 1, "Geral", 12, 0)
            Dim pk_m_804_10_geral = CriaMatrizSecundario(pkFinalCurso1, 379, 2, "Geral", 12, 0)
            Dim pk_m_625_10_geral = CriaMatrizSecundario(pkFinalCurso1, 1019, 3, "Geral", 12, 0)

            ' First language group: ids 13, 14, 15, 16 and 857, each tagged with LE1 and with 8 as
            ' the fifth argument. The same five ids repeat below with LE2 and then with LE3, which
            ' gives fifteen general language rows at positions 4 to 18.
            Dim pk_m_13_10_geral = CriaMatrizSecundario(pkFinalCurso1, 13, 4, "Geral", 8, LE1)
            Dim pk_m_14_10_geral = CriaMatrizSecundario(pkFinalCurso1, 14, 5, "Geral", 8, LE1)
            Dim pk_m_15_10_geral = CriaMatrizSecundario(pkFinalCurso1, 15, 6, "Geral", 8, LE1)
            Dim pk_m_16_10_geral = CriaMatrizSecundario(pkFinalCurso1, 16, 7, "Geral", 8, LE1)
            Dim pk_m_16101_10_geral = CriaMatrizSecundario(pkFinalCurso1, 857, 8, "Geral", 8, LE1)

            ' Second copy of the language ids, tagged LE2, at positions 9 to 13. Compared with the
            ' LE1 rows, only the group key and the positions change.
            Dim pk_m_13_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 13, 9, "Geral", 8, LE2)
            Dim pk_m_14_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 14, 10, "Geral", 8, LE2)
            Dim pk_m_15_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 15, 11, "Geral", 8, LE2)
            Dim pk_m_16_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 16, 12, "Geral", 8, LE2)
            Dim pk_m_16101_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 857, 13, "Geral", 8, LE2)

            ' Third copy, tagged LE3, at positions 14 to 18.
            Dim pk_m_13_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 13, 14, "Geral", 8, LE3)
            Dim pk_m_14_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 14, 15, "Geral", 8, LE3)
            Dim pk_m_15_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 15, 16, "Geral", 8, LE3)
            Dim pk_m_16_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 16, 17, "Geral", 8, LE3)
            Dim pk_m_16101_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 857, 18, "Geral", 8, LE3)

            ' The last two 'Geral' rows carry no group key. Both are later distributed under
            ' TpDObr with False, unlike the three rows at positions 1 to 3, which get True.
            Dim pk_m_19_10_geral = CriaMatrizSecundario(pkFinalCurso1, 185, 19, "Geral", 8, 0)
            Dim pk_m_15_10_geral_jpt = CriaMatrizSecundario(pkFinalCurso1, 20, 20, "Geral", 8, 0)

            ' Position 21 opens the 'Específica' rows. This row is the only one in the course that
            ' is later distributed under TpDEspOb.
            Dim pk_m_291_10_esp = CriaMatrizSecundario(pkFinalCurso1, 202, 21, "Específica", 18, 0)
            ' Ids 186, 203 and 189, at positions 22 to 24, make up this course's TpDEspA set; each
            ' of them is later flagged True.
            Dim pk_m_26_10_esp_a = CriaMatrizSecundario(pkFinalCurso1, 186, 22, "Específica", 14, 0)
            Dim pk_m_201_10_esp_b = CriaMatrizSecundario(pkFinalCurso1, 203, 23, "Específica", 14, 0)
            Dim pk_m_43_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 189, 24, "Específica", 12, 0)

            ' Four rows with 7 as the fifth argument, at positions 25 to 28; they are later
            ' distributed under TpDEspB.
            Dim pk_m_21_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 187, 25, "Específica", 7, 0)
            Dim pk_m_17_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 190, 26, "Específica", 7, 0)
            Dim pk_m_23_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 191, 27, "Específica", 7, 0)
            Dim pk_m_56_10_esp_g = CriaMatrizSecundario(pkFinalCurso1, 188, 28, "Específica", 7, 0)

            ' Nine rows, ids 192 to 200 at positions 29 to 37, with 6 as the fifth argument; they
            ' are later distributed under TpDEspC.
            Dim pk_m_22_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 192, 29, "Específica", 6, 0)
            Dim pk_m_30_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 193, 30, "Específica", 6, 0)
            Dim pk_m_38_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 194, 31, "Específica", 6, 0)
            Dim pk_m_45_10_esp_g = CriaMatrizSecundario(pkFinalCurso1, 195, 32, "Específica", 6, 0)
            Dim pk_m_53_10_esp_h = CriaMatrizSecundario(pkFinalCurso1, 196, 33, "Específica", 6, 0)
            Dim pk_m_63_10_esp_i = CriaMatrizSecundario(pkFinalCurso1, 197, 34, "Específica", 6, 0)
            Dim pk_m_66_10_esp_j = CriaMatrizSecundario(pkFinalCurso1, 198, 35, "Específica", 6, 0)
            Dim pk_m_69_10_esp_k = CriaMatrizSecundario(pkFinalCurso1, 199, 36, "Específica", 6, 0)
            Dim pk_m_83_10_esp_l = CriaMatrizSecundario(pkFinalCurso1, 200, 37, "Específica", 6, 0)

            ' The language ids come back as 'Específica' rows, one set per group key, at positions
            ' 38 to 52. These are separate matrix rows from the 'Geral' ones at 4 to 18, even
            ' though the ids and group keys repeat.
            Dim pk_m_13_10_esp_m = CriaMatrizSecundario(pkFinalCurso1, 13, 38, "Específica", 6, LE1)
            Dim pk_m_14_10_esp_n = CriaMatrizSecundario(pkFinalCurso1, 14, 39, "Específica", 6, LE1)
            Dim pk_m_15_10_esp_o = CriaMatrizSecundario(pkFinalCurso1, 15, 40, "Específica", 6, LE1)
            Dim pk_m_16_10_esp_p = CriaMatrizSecundario(pkFinalCurso1, 16, 41, "Específica", 6, LE1)
            Dim pk_m_16101_10_esp_q = CriaMatrizSecundario(pkFinalCurso1, 857, 42, "Específica", 6, LE1)

            Dim pk_m_13_10_esp_m_a = CriaMatrizSecundario(pkFinalCurso1, 13, 43, "Específica", 6, LE2)
            Dim pk_m_14_10_esp_n_a = CriaMatrizSecundario(pkFinalCurso1, 14, 44, "Específica", 6, LE2)
            Dim pk_m_15_10_esp_o_a = CriaMatrizSecundario(pkFinalCurso1, 15, 45, "Específica", 6, LE2)
            Dim pk_m_16_10_esp_p_a = CriaMatrizSecundario(pkFinalCurso1, 16, 46, "Específica", 5, LE2)
            Dim pk_m_16101_10_esp_q_a = CriaMatrizSecundario(pkFinalCurso1, 857, 47, "Específica", 5, LE2)

            Dim pk_m_13_10_esp_m_b = CriaMatrizSecundario(pkFinalCurso1, 13, 48, "Específica", 6, LE3)
            Dim pk_m_14_10_esp_n_b = CriaMatrizSecundario(pkFinalCurso1, 14, 49, "Específica", 6, LE3)
            Dim pk_m_15_10_esp_o_b = CriaMatrizSecundario(pkFinalCurso1, 15, 50, "Específica", 6, LE3)
            Dim pk_m_16_10_esp_p_b = CriaMatrizSecundario(pkFinalCurso1, 16, 51, "Específica", 6, LE3)
            Dim pk_m_16101_10_esp_q_b = CriaMatrizSecundario(pkFinalCurso1, 857, 52, "Específica", 6, LE3)

            ' Three closing rows. Id 201 is distributed under TpDEspC, while ids 12 and 1006, at
            ' positions 54 and 55, are distributed under ORelg.
            Dim pk_m_19_10_esp_r = CriaMatrizSecundario(pkFinalCurso1, 201, 53, "Específica", 6, 0)
            Dim pk_m_29_10_esp_s = CriaMatrizSecundario(pkFinalCurso1, 12, 54, "Específica", 6, 0)
            Dim pk_m_22_10_esp_t = CriaMatrizSecundario(pkFinalCurso1, 1006, 55, "Específica", 3, 0)

            ' Distribution calls start only after every matrix key exists. Each key returned above
            ' is passed exactly once, so 55 matrix rows give 55 calls. The arguments are the key,
            ' a flag, a type key and three integers. These first three calls are the only 'Geral'
            ' rows flagged True.
            CriaDistribuicaoSec(pk_m_812_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_804_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_625_10_geral, True, TpDObr, 4, 4, 5)

            ' General language rows go under TpDLgE with 4, 4, 0. The id 857 row of each group is
            ' left out here; its call comes later, after the ORelg rows.
            CriaDistribuicaoSec(pk_m_13_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_a, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_b, False, TpDLgE, 4, 4, 0)

            ' The two remaining 'Geral' rows also use TpDObr but pass False. The second differs
            ' only in ending with 4 instead of 0.
            CriaDistribuicaoSec(pk_m_19_10_geral, False, TpDObr, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_jpt, False, TpDObr, 4, 4, 4)

            ' The only TpDEspOb row, flagged True, with 6 in all three integer slots.
            CriaDistribuicaoSec(pk_m_291_10_esp, True, TpDEspOb, 6, 6, 6)
            ' Three TpDEspA rows, all flagged True with 6, 6, 0. The option batch row for TpDEspA
            ' later puts 2 in both the 10Ano and the 11Ano Minimo and Maximo columns.
            CriaDistribuicaoSec(pk_m_26_10_esp_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_201_10_esp_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_43_10_esp_c, True, TpDEspA, 6, 6, 0)

            ' TpDEspB rows pass 0, 0, 4, so only the last integer is nonzero. In the same way, the
            ' option batch gives this type nonzero values only in its 12Ano columns.
            CriaDistribuicaoSec(pk_m_21_10_esp_d, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_17_10_esp_e, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_23_10_esp_f, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_56_10_esp_g, False, TpDEspB, 0, 0, 4)

            ' Nine TpDEspC rows with the same 0, 0, 4 pattern as the TpDEspB rows.
            CriaDistribuicaoSec(pk_m_22_10_esp_d, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_30_10_esp_e, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_38_10_esp_f, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_45_10_esp_g, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_53_10_esp_h, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_63_10_esp_i, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_66_10_esp_j, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_69_10_esp_k, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_83_10_esp_l, False, TpDEspC, 0, 0, 4)

            ' The 'Específica' language rows of all three groups are also placed under TpDEspC.
            ' Their id 857 rows are called near the end of the block.
            CriaDistribuicaoSec(pk_m_13_10_esp_m, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_a, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_b, False, TpDEspC, 0, 0, 4)

            ' The id 201 row is also placed under TpDEspC.
            CriaDistribuicaoSec(pk_m_19_10_esp_r, False, TpDEspC, 0, 0, 4)

            ' The ORelg rows repeat one value in all three integers: 2 for the id 12 row and 1 for
            ' the id 1006 row.
            CriaDistribuicaoSec(pk_m_29_10_esp_s, False, ORelg, 2, 2, 2)
            CriaDistribuicaoSec(pk_m_22_10_esp_t, False, ORelg, 1, 1, 1)

            ' Later calls for the id 857 'Geral' rows, one per group, with the same TpDLgE
            ' arguments as their siblings above.
            CriaDistribuicaoSec(pk_m_16101_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_b, False, TpDLgE, 4, 4, 0)

            ' Later calls for the id 857 'Específica' rows, under TpDEspC like their siblings.
            ' After these, every matrix key of this course has received its call.
            CriaDistribuicaoSec(pk_m_16101_10_esp_q, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_b, False, TpDEspC, 0, 0, 4)


            ' The batch starts with '=' instead of '&', which discards the type template still
            ' held in Cmd. Appending would put that SELECT text in front of the inserts. Keys are
            ' joined in as integers, and CreatedOn and ModifiedOn come from the server's
            ' GETDATE(). This row gives TpDObr 3 and 3 for both 10Ano and 11Ano and 2 and 2 for
            ' 12Ano, with Fk_TipoDisciplinaConjunto 0.
            Cmd = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDObr & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' TpDLgE row: 1 and 1 for the 10Ano and 11Ano pairs and 0 and 0 for 12Ano. The 12Ano
            ' zeros sit alongside the 0 in the third integer of the TpDLgE distributions above.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDLgE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' TpDEspOb row, with 1 in every Minimo and Maximo column.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspOb & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' TpDEspA row: 2 for both the 10Ano and the 11Ano pairs, 0 for 12Ano.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspA & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Paired row: TpDEspB with Fk_TipoDisciplinaConjunto set to TpDEspC, Minimo12Ano 1 and
            ' Maximo12Ano 2. The next row mirrors the link, so the pair is stored from both sides.
            ' These two are the only rows in the batch with a nonzero Fk_TipoDisciplinaConjunto.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspB & "," & TpDEspC & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Mirror row: TpDEspC linked back to TpDEspB, with Minimo12Ano 0 and Maximo12Ano 1.
            ' The Maximo12Ano values of the pair are therefore 2 and 1.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspC & "," & TpDEspB & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            ' ORelg row: every Minimo column is 0 and every Maximo column is 1. The spacing in ',0
            ' ,' is only whitespace inside the SQL value list and does not move any column.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & ORelg & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "


            ' All seven INSERTs go to the Aluno database in a single SQL.Q call, after the course,
            ' matrix and distribution calls are done; the result of the call is not read.
            SQL.Q([Shared].BdItem.Aluno, Cmd, SQL.EmptyParam)


        End If

        ' Second course, built the same way as the first but with 52 matrix rows. It reuses the
        ' lookups made at the top of the method unchanged.
        If VerificaSeCursoExiste(698) = False Then
            ' A new pkFinalCurso1 scoped to this If block; it does not touch the first block's
            ' variable of the same name.
            Dim pkFinalCurso1 = CriaCursoSecundario("Curso Científico-Humanístico de Ciências Socioeconómicas - Plano de inovação", Designacao, 698)

            Dim pk_m_812_10_geral = CriaMatrizSecundario(pkFinalCurso1, 168, 1, "Geral", 12, 0)
            Dim pk_m_804_10_geral = CriaMatrizSecundario(pkFinalCurso1, 379, 2, "Geral", 12, 0)
            Dim pk_m_625_10_geral = CriaMatrizSecundario(pkFinalCurso1, 1019, 3, "Geral", 12, 0)

            Dim pk_m_13_10_geral = CriaMatrizSecundario(pkFinalCurso1, 13, 4, "Geral", 8, LE1)
            Dim pk_m_14_10_geral = CriaMatrizSecundario(pkFinalCurso1, 14, 5, "Geral", 8, LE1)
            Dim pk_m_15_10_geral = CriaMatrizSecundario(pkFinalCurso1, 15, 6, "Geral", 8, LE1)
            Dim pk_m_16_10_geral = CriaMatrizSecundario(pkFinalCurso1, 16, 7, "Geral", 8, LE1)
            Dim pk_m_16101_10_geral = CriaMatrizSecundario(pkFinalCurso1, 857, 8, "Geral", 8, LE1)

            Dim pk_m_13_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 13, 9, "Geral", 8, LE2)
            Dim pk_m_14_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 14, 10, "Geral", 8, LE2)
            Dim pk_m_15_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 15, 11, "Geral", 8, LE2)
            Dim pk_m_16_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 16, 12, "Geral", 8, LE2)
            Dim pk_m_16101_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 857, 13, "Geral", 8, LE2)

            Dim pk_m_13_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 13, 14, "Geral", 8, LE3)
            Dim pk_m_14_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 14, 15, "Geral", 8, LE3)
            Dim pk_m_15_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 15, 16, "Geral", 8, LE3)
            Dim pk_m_16_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 16, 17, "Geral", 8, LE3)
            Dim pk_m_16101_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 857, 18, "Geral", 8, LE3)

            Dim pk_m_19_10_geral = CriaMatrizSecundario(pkFinalCurso1, 185, 19, "Geral", 8, 0)
            Dim pk_m_15_10_geral_jpt = CriaMatrizSecundario(pkFinalCurso1, 20, 20, "Geral", 12, 0)

            Dim pk_m_291_10_esp = CriaMatrizSecundario(pkFinalCurso1, 202, 21, "Específica", 18, 0)
            ' From position 22, this course passes its own ids (204, 205 and 206, each with 12 as
            ' the fifth argument) for the three TpDEspA rows.
            Dim pk_m_26_10_esp_a = CriaMatrizSecundario(pkFinalCurso1, 204, 22, "Específica", 12, 0)
            Dim pk_m_201_10_esp_b = CriaMatrizSecundario(pkFinalCurso1, 205, 23, "Específica", 12, 0)
            Dim pk_m_43_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 206, 24, "Específica", 12, 0)

            ' Only three rows, ids 197, 199 and 207, make up the TpDEspB set here, against four in
            ' the first course.
            Dim pk_m_21_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 197, 25, "Específica", 6, 0)
            Dim pk_m_17_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 199, 26, "Específica", 6, 0)
            Dim pk_m_23_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 207, 27, "Específica", 6, 0)


            ' Seven TpDEspC rows at positions 28 to 34. Ids 197 and 199 now sit in the TpDEspB
            ' set, so later positions are three lower than in the first course.
            Dim pk_m_22_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 192, 28, "Específica", 6, 0)
            Dim pk_m_30_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 193, 29, "Específica", 6, 0)
            Dim pk_m_38_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 194, 30, "Específica", 6, 0)
            Dim pk_m_45_10_esp_g = CriaMatrizSecundario(pkFinalCurso1, 195, 31, "Específica", 6, 0)
            Dim pk_m_53_10_esp_h = CriaMatrizSecundario(pkFinalCurso1, 196, 32, "Específica", 6, 0)
            Dim pk_m_66_10_esp_j = CriaMatrizSecundario(pkFinalCurso1, 198, 33, "Específica", 6, 0)
            Dim pk_m_83_10_esp_l = CriaMatrizSecundario(pkFinalCurso1, 200, 34, "Específica", 6, 0)

            ' 'Específica' language rows at positions 35 to 49, built like those of the first
            ' course.
            Dim pk_m_13_10_esp_m = CriaMatrizSecundario(pkFinalCurso1, 13, 35, "Específica", 6, LE1)
            Dim pk_m_14_10_esp_n = CriaMatrizSecundario(pkFinalCurso1, 14, 36, "Específica", 6, LE1)
            Dim pk_m_15_10_esp_o = CriaMatrizSecundario(pkFinalCurso1, 15, 37, "Específica", 6, LE1)
            Dim pk_m_16_10_esp_p = CriaMatrizSecundario(pkFinalCurso1, 16, 38, "Específica", 6, LE1)
            Dim pk_m_16101_10_esp_q = CriaMatrizSecundario(pkFinalCurso1, 857, 39, "Específica", 6, LE1)

            Dim pk_m_13_10_esp_m_a = CriaMatrizSecundario(pkFinalCurso1, 13, 40, "Específica", 6, LE2)
            Dim pk_m_14_10_esp_n_a = CriaMatrizSecundario(pkFinalCurso1, 14, 41, "Específica", 6, LE2)
            Dim pk_m_15_10_esp_o_a = CriaMatrizSecundario(pkFinalCurso1, 15, 42, "Específica", 6, LE2)
            Dim pk_m_16_10_esp_p_a = CriaMatrizSecundario(pkFinalCurso1, 16, 43, "Específica", 6, LE2)
            Dim pk_m_16101_10_esp_q_a = CriaMatrizSecundario(pkFinalCurso1, 857, 44, "Específica", 6, LE2)

            Dim pk_m_13_10_esp_m_b = CriaMatrizSecundario(pkFinalCurso1, 13, 45, "Específica", 6, LE3)
            Dim pk_m_14_10_esp_n_b = CriaMatrizSecundario(pkFinalCurso1, 14, 46, "Específica", 6, LE3)
            Dim pk_m_15_10_esp_o_b = CriaMatrizSecundario(pkFinalCurso1, 15, 47, "Específica", 6, LE3)
            Dim pk_m_16_10_esp_p_b = CriaMatrizSecundario(pkFinalCurso1, 16, 48, "Específica", 6, LE3)
            Dim pk_m_16101_10_esp_q_b = CriaMatrizSecundario(pkFinalCurso1, 857, 49, "Específica", 6, LE3)

            ' Closing rows at positions 50 to 52; ids 12 and 1006 again end up under ORelg.
            Dim pk_m_19_10_esp_r = CriaMatrizSecundario(pkFinalCurso1, 201, 50, "Específica", 6, 0)
            Dim pk_m_29_10_esp_s = CriaMatrizSecundario(pkFinalCurso1, 12, 51, "Específica", 6, 0)
            Dim pk_m_22_10_esp_t = CriaMatrizSecundario(pkFinalCurso1, 1006, 52, "Específica", 3, 0)

            ' Distributions for this course. Each of the 52 matrix keys again receives exactly one
            ' call, and the id 857 rows are again called at the end.
            CriaDistribuicaoSec(pk_m_812_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_804_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_625_10_geral, True, TpDObr, 4, 4, 5)

            CriaDistribuicaoSec(pk_m_13_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_a, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_b, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_19_10_geral, False, TpDObr, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_jpt, False, TpDObr, 4, 4, 4)

            CriaDistribuicaoSec(pk_m_291_10_esp, True, TpDEspOb, 6, 6, 6)
            CriaDistribuicaoSec(pk_m_26_10_esp_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_201_10_esp_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_43_10_esp_c, True, TpDEspA, 6, 6, 0)

            ' The three-row TpDEspB set, each with 0, 0, 4.
            CriaDistribuicaoSec(pk_m_21_10_esp_d, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_17_10_esp_e, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_23_10_esp_f, False, TpDEspB, 0, 0, 4)

            ' Seven TpDEspC calls, matching the seven matrix rows at positions 28 to 34.
            CriaDistribuicaoSec(pk_m_22_10_esp_d, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_30_10_esp_e, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_38_10_esp_f, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_45_10_esp_g, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_53_10_esp_h, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_66_10_esp_j, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_83_10_esp_l, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_a, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_b, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_19_10_esp_r, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_29_10_esp_s, False, ORelg, 2, 2, 2)
            CriaDistribuicaoSec(pk_m_22_10_esp_t, False, ORelg, 1, 1, 1)

            ' Later calls for the id 857 rows, in the same arrangement as in the first course.
            CriaDistribuicaoSec(pk_m_16101_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_b, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_16101_10_esp_q, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_b, False, TpDEspC, 0, 0, 4)

            ' This course's option batch has the same values as the first course's; only
            ' pkFinalCurso1 differs.
            Cmd = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDObr & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDLgE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspOb & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspA & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspB & "," & TpDEspC & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' The extra indentation is cosmetic; this is the same mirrored TpDEspC row as in the
            ' first course.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                      "VALUES (" & pkFinalCurso1 & ", " & TpDEspC & "," & TpDEspB & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & ORelg & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            ' Sends this course's batch. When the course already existed, execution never reaches
            ' this line.
            SQL.Q([Shared].BdItem.Aluno, Cmd, SQL.EmptyParam)

        End If


        ' Third course and the largest, with 70 matrix rows. Its layout differs: each language
        ' group's ids appear three times (general, under TpDEspA and under TpDEspB) instead of
        ' twice.
        If VerificaSeCursoExiste(699) = False Then
            Dim pkFinalCurso1 = CriaCursoSecundario("Curso Científico-Humanístico de Línguas e Humanidades - Plano de inovação", Designacao, 699)

            Dim pk_m_812_10_geral = CriaMatrizSecundario(pkFinalCurso1, 168, 1, "Geral", 12, 0)
            Dim pk_m_804_10_geral = CriaMatrizSecundario(pkFinalCurso1, 379, 2, "Geral", 12, 0)
            Dim pk_m_625_10_geral = CriaMatrizSecundario(pkFinalCurso1, 1019, 3, "Geral", 12, 0)

            ' Ids 15 and 14 are called in swapped order here, so id 15 gets position 5 and id 14
            ' gets position 6. The LE2 and LE3 groups keep the 13, 14, 15, 16 order.
            Dim pk_m_13_10_geral = CriaMatrizSecundario(pkFinalCurso1, 13, 4, "Geral", 8, LE1)
            Dim pk_m_15_10_geral = CriaMatrizSecundario(pkFinalCurso1, 15, 5, "Geral", 8, LE1)
            Dim pk_m_14_10_geral = CriaMatrizSecundario(pkFinalCurso1, 14, 6, "Geral", 8, LE1)
            Dim pk_m_16_10_geral = CriaMatrizSecundario(pkFinalCurso1, 16, 7, "Geral", 8, LE1)
            Dim pk_m_16101_10_geral = CriaMatrizSecundario(pkFinalCurso1, 857, 8, "Geral", 8, LE1)

            Dim pk_m_13_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 13, 9, "Geral", 8, LE2)
            Dim pk_m_14_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 14, 10, "Geral", 8, LE2)
            Dim pk_m_15_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 15, 11, "Geral", 8, LE2)
            Dim pk_m_16_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 16, 12, "Geral", 8, LE2)
            Dim pk_m_16101_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 857, 13, "Geral", 8, LE2)

            Dim pk_m_13_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 13, 14, "Geral", 8, LE3)
            Dim pk_m_14_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 14, 15, "Geral", 8, LE3)
            Dim pk_m_15_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 15, 16, "Geral", 8, LE3)
            Dim pk_m_16_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 16, 17, "Geral", 8, LE3)
            Dim pk_m_16101_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 857, 18, "Geral", 8, LE3)

            Dim pk_m_19_10_geral = CriaMatrizSecundario(pkFinalCurso1, 185, 19, "Geral", 8, 0)
            Dim pk_m_15_10_geral_jpt = CriaMatrizSecundario(pkFinalCurso1, 20, 20, "Geral", 12, 0)

            ' The 'Específica' section opens with ids 208, 205 and 209. The first is the TpDEspOb
            ' row; the other two go under TpDEspA.
            Dim pk_m_291_10_esp = CriaMatrizSecundario(pkFinalCurso1, 208, 21, "Específica", 18, 0)
            Dim pk_m_26_10_esp_a = CriaMatrizSecundario(pkFinalCurso1, 205, 22, "Específica", 12, 0)
            Dim pk_m_201_10_esp_b = CriaMatrizSecundario(pkFinalCurso1, 209, 23, "Específica", 12, 0)

            ' The language ids appear as 'Específica' rows with 14 as the fifth argument, at
            ' positions 24 to 38. All fifteen are later distributed True under TpDEspA.
            Dim pk_m_13_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 13, 24, "Específica", 14, LE1)
            Dim pk_m_14_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 14, 25, "Específica", 14, LE1)
            Dim pk_m_15_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 15, 26, "Específica", 14, LE1)
            Dim pk_m_16_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 16, 27, "Específica", 14, LE1)
            Dim pk_m_16101_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 857, 28, "Específica", 14, LE1)

            Dim pk_m_13_10_esp_c_a = CriaMatrizSecundario(pkFinalCurso1, 13, 29, "Específica", 14, LE2)
            Dim pk_m_14_10_esp_c_a = CriaMatrizSecundario(pkFinalCurso1, 14, 30, "Específica", 14, LE2)
            Dim pk_m_15_10_esp_c_a = CriaMatrizSecundario(pkFinalCurso1, 15, 31, "Específica", 14, LE2)
            Dim pk_m_16_10_esp_c_a = CriaMatrizSecundario(pkFinalCurso1, 16, 32, "Específica", 14, LE2)
            Dim pk_m_16101_10_esp_c_a = CriaMatrizSecundario(pkFinalCurso1, 857, 33, "Específica", 14, LE2)

            Dim pk_m_13_10_esp_c_b = CriaMatrizSecundario(pkFinalCurso1, 13, 34, "Específica", 14, LE3)
            Dim pk_m_14_10_esp_c_b = CriaMatrizSecundario(pkFinalCurso1, 14, 35, "Específica", 14, LE3)
            Dim pk_m_15_10_esp_c_b = CriaMatrizSecundario(pkFinalCurso1, 15, 36, "Específica", 14, LE3)
            Dim pk_m_16_10_esp_c_b = CriaMatrizSecundario(pkFinalCurso1, 16, 37, "Específica", 14, LE3)
            Dim pk_m_16101_10_esp_c_b = CriaMatrizSecundario(pkFinalCurso1, 857, 38, "Específica", 14, LE3)

            ' Two more TpDEspA rows, ids 210 and 211 with 12 as the fifth argument, also flagged
            ' True later.
            Dim pk_m_19_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 210, 39, "Específica", 12, 0)
            Dim pk_m_29_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 211, 40, "Específica", 12, 0)

            ' Ids 198, 199 and 212 open this course's TpDEspB set.
            Dim pk_m_63_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 198, 41, "Específica", 6, 0)
            Dim pk_m_66_10_esp_g = CriaMatrizSecundario(pkFinalCurso1, 199, 42, "Específica", 6, 0)
            Dim pk_m_97_10_esp_i = CriaMatrizSecundario(pkFinalCurso1, 212, 43, "Específica", 6, 0)

            ' Second 'Específica' appearance of the language ids, with 6 as the fifth argument, at
            ' positions 44 to 58. They go under TpDEspB here, not under TpDEspC as in the other
            ' courses.
            Dim pk_m_13_10_esp_m = CriaMatrizSecundario(pkFinalCurso1, 13, 44, "Específica", 6, LE1)
            Dim pk_m_14_10_esp_n = CriaMatrizSecundario(pkFinalCurso1, 14, 45, "Específica", 6, LE1)
            Dim pk_m_15_10_esp_o = CriaMatrizSecundario(pkFinalCurso1, 15, 46, "Específica", 6, LE1)
            Dim pk_m_16_10_esp_p = CriaMatrizSecundario(pkFinalCurso1, 16, 47, "Específica", 6, LE1)
            Dim pk_m_16101_10_esp_q = CriaMatrizSecundario(pkFinalCurso1, 857, 48, "Específica", 6, LE1)

            Dim pk_m_13_10_esp_m_a = CriaMatrizSecundario(pkFinalCurso1, 13, 49, "Específica", 6, LE2)
            Dim pk_m_14_10_esp_n_a = CriaMatrizSecundario(pkFinalCurso1, 14, 50, "Específica", 6, LE2)
            Dim pk_m_15_10_esp_o_a = CriaMatrizSecundario(pkFinalCurso1, 15, 51, "Específica", 6, LE2)
            Dim pk_m_16_10_esp_p_a = CriaMatrizSecundario(pkFinalCurso1, 16, 52, "Específica", 6, LE2)
            Dim pk_m_16101_10_esp_q_a = CriaMatrizSecundario(pkFinalCurso1, 857, 53, "Específica", 6, LE2)

            Dim pk_m_13_10_esp_m_b = CriaMatrizSecundario(pkFinalCurso1, 13, 54, "Específica", 6, LE3)
            Dim pk_m_14_10_esp_n_b = CriaMatrizSecundario(pkFinalCurso1, 14, 55, "Específica", 6, LE3)
            Dim pk_m_15_10_esp_o_b = CriaMatrizSecundario(pkFinalCurso1, 15, 56, "Específica", 6, LE3)
            Dim pk_m_16_10_esp_p_b = CriaMatrizSecundario(pkFinalCurso1, 16, 57, "Específica", 6, LE3)
            Dim pk_m_16101_10_esp_q_b = CriaMatrizSecundario(pkFinalCurso1, 857, 58, "Específica", 6, LE3)

            ' Ids 213, 201 and 207 complete the TpDEspB set.
            Dim pk_m_91_10_esp_r = CriaMatrizSecundario(pkFinalCurso1, 213, 59, "Específica", 6, 0)
            Dim pk_m_201_10_esp_t = CriaMatrizSecundario(pkFinalCurso1, 201, 60, "Específica", 6, 0)
            Dim pk_m_45_10_esp_u = CriaMatrizSecundario(pkFinalCurso1, 207, 61, "Específica", 6, 0)

            ' Seven TpDEspC rows. Their name suffixes repeat letters used above (esp_c, esp_d and
            ' so on), so tell the rows apart by the second argument.
            Dim pk_m_17_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 192, 62, "Específica", 6, 0)
            Dim pk_m_30_10_esp_b = CriaMatrizSecundario(pkFinalCurso1, 193, 63, "Específica", 6, 0)
            Dim pk_m_38_10_esp_a = CriaMatrizSecundario(pkFinalCurso1, 194, 64, "Específica", 6, 0)
            Dim pk_m_45_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 195, 65, "Específica", 6, 0)
            Dim pk_m_53_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 196, 66, "Específica", 6, 0)
            Dim pk_m_63_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 197, 67, "Específica", 6, 0)
            Dim pk_m_83_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 200, 68, "Específica", 6, 0)

            ' Closing ORelg rows at positions 69 and 70.
            Dim pk_m_29_10_esp_s = CriaMatrizSecundario(pkFinalCurso1, 12, 69, "Específica", 6, 0)
            Dim pk_m_22_10_esp_t = CriaMatrizSecundario(pkFinalCurso1, 1006, 70, "Específica", 3, 0)

            ' Distributions for this course. Each of the 70 matrix keys gets one call, and the id
            ' 857 calls come at the end in three sets: general, TpDEspA and TpDEspB.
            CriaDistribuicaoSec(pk_m_812_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_804_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_625_10_geral, True, TpDObr, 4, 4, 5)

            CriaDistribuicaoSec(pk_m_13_10_geral, False, TpDLgE, 4, 4, 0)
            ' These calls follow the swapped 15, 14 order of the matrix rows. Each call names its
            ' own key, so the order of the calls does not decide which key receives which
            ' arguments.
            CriaDistribuicaoSec(pk_m_15_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_a, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_b, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_19_10_geral, False, TpDObr, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_jpt, False, TpDObr, 4, 4, 4)

            CriaDistribuicaoSec(pk_m_291_10_esp, True, TpDEspOb, 6, 6, 6)
            CriaDistribuicaoSec(pk_m_26_10_esp_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_201_10_esp_b, True, TpDEspA, 6, 6, 0)

            ' Twelve language rows flagged True under TpDEspA with 6, 6, 0; their three id 857
            ' siblings are called near the end of the block.
            CriaDistribuicaoSec(pk_m_13_10_esp_c, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_14_10_esp_c, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_15_10_esp_c, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_16_10_esp_c, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_13_10_esp_c_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_14_10_esp_c_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_15_10_esp_c_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_16_10_esp_c_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_13_10_esp_c_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_14_10_esp_c_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_15_10_esp_c_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_16_10_esp_c_b, True, TpDEspA, 6, 6, 0)

            ' The two extra TpDEspA rows, flagged True with the same 6, 6, 0.
            CriaDistribuicaoSec(pk_m_19_10_esp_d, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_29_10_esp_e, True, TpDEspA, 6, 6, 0)

            ' Opens this course's TpDEspB set, in which every call passes 0, 0, 4.
            CriaDistribuicaoSec(pk_m_63_10_esp_f, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_66_10_esp_g, False, TpDEspB, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_97_10_esp_i, False, TpDEspB, 0, 0, 4)

            ' The language rows with 6 as the fifth argument join the TpDEspB set.
            CriaDistribuicaoSec(pk_m_13_10_esp_m, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p, False, TpDEspB, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_a, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_a, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_a, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_a, False, TpDEspB, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_b, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_b, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_b, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_b, False, TpDEspB, 0, 0, 4)

            ' The remaining three TpDEspB rows.
            CriaDistribuicaoSec(pk_m_91_10_esp_r, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_201_10_esp_t, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_45_10_esp_u, False, TpDEspB, 0, 0, 4)

            ' The TpDEspC set here has only these seven rows.
            CriaDistribuicaoSec(pk_m_17_10_esp_c, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_30_10_esp_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_38_10_esp_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_45_10_esp_d, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_53_10_esp_e, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_63_10_esp_c, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_83_10_esp_f, False, TpDEspC, 0, 0, 4)

            ' ORelg rows with the same values as in the other courses.
            CriaDistribuicaoSec(pk_m_29_10_esp_s, False, ORelg, 2, 2, 2)
            CriaDistribuicaoSec(pk_m_22_10_esp_t, False, ORelg, 1, 1, 1)


            ' Later id 857 calls in three sets; each set uses the same arguments as its siblings.
            CriaDistribuicaoSec(pk_m_16101_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_b, False, TpDLgE, 4, 4, 0)

            ' Id 857 rows of the TpDEspA language set, flagged True like their siblings.
            CriaDistribuicaoSec(pk_m_16101_10_esp_c, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_16101_10_esp_c_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_16101_10_esp_c_b, True, TpDEspA, 6, 6, 0)

            ' Id 857 rows of the TpDEspB language set.
            CriaDistribuicaoSec(pk_m_16101_10_esp_q, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_a, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_b, False, TpDEspB, 0, 0, 4)


            ' This batch repeats the seven value rows of the other courses, even though this
            ' course spreads its matrix rows differently across the types.
            Cmd = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDObr & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDLgE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspOb & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspA & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' A space follows the comma before TpDEspC here; SQL ignores it and the row matches
            ' the other courses.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspB & ", " & TpDEspC & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                      "VALUES (" & pkFinalCurso1 & ", " & TpDEspC & ", " & TpDEspB & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & ORelg & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            ' Sends this course's batch to the Aluno database in a single call.
            SQL.Q([Shared].BdItem.Aluno, Cmd, SQL.EmptyParam)
        End If

        ' Fourth course, with 54 matrix rows. It is laid out like the first course but uses its
        ' own ids for the TpDEspOb, TpDEspA and TpDEspB sets.
        If VerificaSeCursoExiste(700) = False Then
            Dim pkFinalCurso1 = CriaCursoSecundario("Curso Científico-Humanístico de Artes Visuais - Plano de inovação", Designacao, 700)

            Dim pk_m_812_10_geral = CriaMatrizSecundario(pkFinalCurso1, 168, 1, "Geral", 12, 0)
            Dim pk_m_804_10_geral = CriaMatrizSecundario(pkFinalCurso1, 379, 2, "Geral", 12, 0)
            Dim pk_m_625_10_geral = CriaMatrizSecundario(pkFinalCurso1, 1019, 3, "Geral", 12, 0)

            Dim pk_m_13_10_geral = CriaMatrizSecundario(pkFinalCurso1, 13, 4, "Geral", 8, LE1)
            Dim pk_m_14_10_geral = CriaMatrizSecundario(pkFinalCurso1, 14, 5, "Geral", 8, LE1)
            Dim pk_m_15_10_geral = CriaMatrizSecundario(pkFinalCurso1, 15, 6, "Geral", 8, LE1)
            Dim pk_m_16_10_geral = CriaMatrizSecundario(pkFinalCurso1, 16, 7, "Geral", 8, LE1)
            Dim pk_m_16101_10_geral = CriaMatrizSecundario(pkFinalCurso1, 857, 8, "Geral", 8, LE1)

            Dim pk_m_13_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 13, 9, "Geral", 8, LE2)
            Dim pk_m_14_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 14, 10, "Geral", 8, LE2)
            Dim pk_m_15_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 15, 11, "Geral", 8, LE2)
            Dim pk_m_16_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 16, 12, "Geral", 8, LE2)
            Dim pk_m_16101_10_geral_a = CriaMatrizSecundario(pkFinalCurso1, 857, 13, "Geral", 8, LE2)

            Dim pk_m_13_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 13, 14, "Geral", 8, LE3)
            Dim pk_m_14_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 14, 15, "Geral", 8, LE3)
            Dim pk_m_15_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 15, 16, "Geral", 8, LE3)
            Dim pk_m_16_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 16, 17, "Geral", 8, LE3)
            Dim pk_m_16101_10_geral_b = CriaMatrizSecundario(pkFinalCurso1, 857, 18, "Geral", 8, LE3)

            Dim pk_m_19_10_geral = CriaMatrizSecundario(pkFinalCurso1, 185, 19, "Geral", 8, 0)
            Dim pk_m_15_10_geral_jpt = CriaMatrizSecundario(pkFinalCurso1, 20, 20, "Geral", 12, 0)

            ' The TpDEspOb row takes 19 as the fifth argument here, against 18 in the other three
            ' courses.
            Dim pk_m_291_10_esp = CriaMatrizSecundario(pkFinalCurso1, 214, 21, "Específica", 19, 0)
            Dim pk_m_26_10_esp_a = CriaMatrizSecundario(pkFinalCurso1, 189, 22, "Específica", 12, 0)
            Dim pk_m_201_10_esp_b = CriaMatrizSecundario(pkFinalCurso1, 215, 23, "Específica", 12, 0)
            Dim pk_m_43_10_esp_c = CriaMatrizSecundario(pkFinalCurso1, 216, 24, "Específica", 12, 0)


            ' Three-row TpDEspB set: ids 217 to 219, with 7 as the fifth argument.
            Dim pk_m_21_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 217, 25, "Específica", 7, 0)
            Dim pk_m_17_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 218, 26, "Específica", 7, 0)
            Dim pk_m_23_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 219, 27, "Específica", 7, 0)


            ' Nine TpDEspC rows with the same ids as in the first course, at positions 28 to 36.
            Dim pk_m_22_10_esp_d = CriaMatrizSecundario(pkFinalCurso1, 192, 28, "Específica", 6, 0)
            Dim pk_m_30_10_esp_e = CriaMatrizSecundario(pkFinalCurso1, 193, 29, "Específica", 6, 0)
            Dim pk_m_38_10_esp_f = CriaMatrizSecundario(pkFinalCurso1, 194, 30, "Específica", 6, 0)
            Dim pk_m_45_10_esp_g = CriaMatrizSecundario(pkFinalCurso1, 195, 31, "Específica", 6, 0)
            Dim pk_m_53_10_esp_h = CriaMatrizSecundario(pkFinalCurso1, 196, 32, "Específica", 6, 0)
            Dim pk_m_63_10_esp_i = CriaMatrizSecundario(pkFinalCurso1, 197, 33, "Específica", 6, 0)
            Dim pk_m_66_10_esp_j = CriaMatrizSecundario(pkFinalCurso1, 198, 34, "Específica", 6, 0)
            Dim pk_m_69_10_esp_k = CriaMatrizSecundario(pkFinalCurso1, 199, 35, "Específica", 6, 0)
            Dim pk_m_83_10_esp_l = CriaMatrizSecundario(pkFinalCurso1, 200, 36, "Específica", 6, 0)

            ' 'Específica' language rows at positions 37 to 51.
            Dim pk_m_13_10_esp_m = CriaMatrizSecundario(pkFinalCurso1, 13, 37, "Específica", 6, LE1)
            Dim pk_m_14_10_esp_n = CriaMatrizSecundario(pkFinalCurso1, 14, 38, "Específica", 6, LE1)
            Dim pk_m_15_10_esp_o = CriaMatrizSecundario(pkFinalCurso1, 15, 39, "Específica", 6, LE1)
            Dim pk_m_16_10_esp_p = CriaMatrizSecundario(pkFinalCurso1, 16, 40, "Específica", 6, LE1)
            Dim pk_m_16101_10_esp_q = CriaMatrizSecundario(pkFinalCurso1, 857, 41, "Específica", 6, LE1)

            Dim pk_m_13_10_esp_m_a = CriaMatrizSecundario(pkFinalCurso1, 13, 42, "Específica", 6, LE2)
            Dim pk_m_14_10_esp_n_a = CriaMatrizSecundario(pkFinalCurso1, 14, 43, "Específica", 6, LE2)
            Dim pk_m_15_10_esp_o_a = CriaMatrizSecundario(pkFinalCurso1, 15, 44, "Específica", 6, LE2)
            Dim pk_m_16_10_esp_p_a = CriaMatrizSecundario(pkFinalCurso1, 16, 45, "Específica", 6, LE2)
            Dim pk_m_16101_10_esp_q_a = CriaMatrizSecundario(pkFinalCurso1, 857, 46, "Específica", 6, LE2)

            Dim pk_m_13_10_esp_m_b = CriaMatrizSecundario(pkFinalCurso1, 13, 47, "Específica", 6, LE3)
            Dim pk_m_14_10_esp_n_b = CriaMatrizSecundario(pkFinalCurso1, 14, 48, "Específica", 6, LE3)
            Dim pk_m_15_10_esp_o_b = CriaMatrizSecundario(pkFinalCurso1, 15, 49, "Específica", 6, LE3)
            Dim pk_m_16_10_esp_p_b = CriaMatrizSecundario(pkFinalCurso1, 16, 50, "Específica", 6, LE3)
            Dim pk_m_16101_10_esp_q_b = CriaMatrizSecundario(pkFinalCurso1, 857, 51, "Específica", 6, LE3)

            ' Closing rows: id 201 under TpDEspC, and ids 12 and 1006 under ORelg.
            Dim pk_m_19_10_esp_r = CriaMatrizSecundario(pkFinalCurso1, 201, 52, "Específica", 6, 0)
            Dim pk_m_29_10_esp_s = CriaMatrizSecundario(pkFinalCurso1, 12, 53, "Específica", 6, 0)
            Dim pk_m_22_10_esp_t = CriaMatrizSecundario(pkFinalCurso1, 1006, 54, "Específica", 3, 0)

            ' Distributions for this course: 54 matrix keys, one call each.
            CriaDistribuicaoSec(pk_m_812_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_804_10_geral, True, TpDObr, 4, 4, 5)
            CriaDistribuicaoSec(pk_m_625_10_geral, True, TpDObr, 4, 4, 5)

            CriaDistribuicaoSec(pk_m_13_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_a, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_13_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_14_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_b, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16_10_geral_b, False, TpDLgE, 4, 4, 0)

            CriaDistribuicaoSec(pk_m_19_10_geral, False, TpDObr, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_15_10_geral_jpt, False, TpDObr, 4, 4, 4)

            CriaDistribuicaoSec(pk_m_291_10_esp, True, TpDEspOb, 6, 6, 6)
            CriaDistribuicaoSec(pk_m_26_10_esp_a, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_201_10_esp_b, True, TpDEspA, 6, 6, 0)
            CriaDistribuicaoSec(pk_m_43_10_esp_c, True, TpDEspA, 6, 6, 0)

            ' The three TpDEspB rows.
            CriaDistribuicaoSec(pk_m_21_10_esp_d, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_17_10_esp_e, False, TpDEspB, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_23_10_esp_f, False, TpDEspB, 0, 0, 4)

            ' The nine TpDEspC rows.
            CriaDistribuicaoSec(pk_m_22_10_esp_d, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_30_10_esp_e, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_38_10_esp_f, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_45_10_esp_g, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_53_10_esp_h, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_63_10_esp_i, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_66_10_esp_j, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_69_10_esp_k, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_83_10_esp_l, False, TpDEspC, 0, 0, 4)

            ' Language rows under TpDEspC, as in the first course.
            CriaDistribuicaoSec(pk_m_13_10_esp_m, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_a, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_13_10_esp_m_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_14_10_esp_n_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_15_10_esp_o_b, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16_10_esp_p_b, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_19_10_esp_r, False, TpDEspC, 0, 0, 4)

            CriaDistribuicaoSec(pk_m_29_10_esp_s, False, ORelg, 2, 2, 2)
            CriaDistribuicaoSec(pk_m_22_10_esp_t, False, ORelg, 1, 1, 1)


            ' Later id 857 calls for the 'Geral' rows.
            CriaDistribuicaoSec(pk_m_16101_10_geral, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_a, False, TpDLgE, 4, 4, 0)
            CriaDistribuicaoSec(pk_m_16101_10_geral_b, False, TpDLgE, 4, 4, 0)

            ' Later id 857 calls for the 'Específica' rows, which complete the distributions for
            ' this course.
            CriaDistribuicaoSec(pk_m_16101_10_esp_q, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_a, False, TpDEspC, 0, 0, 4)
            CriaDistribuicaoSec(pk_m_16101_10_esp_q_b, False, TpDEspC, 0, 0, 4)

            ' Last batch, with the same seven value rows; blank lines between the statements have
            ' no effect.
            Cmd = "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDObr & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDLgE & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspOb & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspA & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            ' The TpDEspB and TpDEspC mirror pair again.
            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspB & ", " & TpDEspC & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & TpDEspC & ", " & TpDEspB & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            Cmd = Cmd & "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (" & pkFinalCurso1 & ", " & ORelg & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

            ' Sends the fourth course's batch to the Aluno database in a single call.
            SQL.Q([Shared].BdItem.Aluno, Cmd, SQL.EmptyParam)

        End If


    End Sub

    ''' <summary>
    ''' Returns the literal '2012.442', which matches the numeric suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.442"
    End Function

End Class
End Namespace
