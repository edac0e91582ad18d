Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Upgrade step that first corrects the curricula of courses 276 and 277, then builds courses
    ''' 278 to 281 with their subjects, per-year distributions and choice limits. The two updates
    ''' run on every call. The course blocks run only for codes not yet present.
    ''' </summary>
    Private Sub Actualiza_2012_07_17_09_20_00(ByVal versao As String)

        ' Replaces subject 17 with 31 in every matrix row of the course whose Codigo_Interno is
        ' 276. After one run no row of that course still holds 17, so repeating the statement
        ' changes nothing. versao is spliced inside the quoted ModifiedBy literal, so it must not
        ' contain a single quote.
        Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_MatrizCurricular SET FK_Disciplina = 31, ModifiedBy = 'INOVAR+AZ " & versao & "', ModifiedOn = GETDATE() " & _
                                                   "FROM C_Curso " & _
                                                        "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso " & _
                                                   "WHERE Codigo_Interno = 276 AND FK_Disciplina = 17", 0)

        ' CargaHoraria is set from FK_Ano: 11 gives 3, 12 gives 2, 13 gives 3, and any other year
        ' gives 0 through the ELSE. Only distributions of course 277 with CursoOficial = 1 and
        ' option group 22 or 24 are touched. The values are fixed, so a rerun writes the same
        ' hours again and only refreshes the audit columns.
        Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET CargaHoraria = CASE WHEN (FK_Ano = 11) THEN 3 WHEN (FK_Ano = 12) THEN 2 WHEN (FK_Ano = 13) THEN 3 ELSE 0 END, ModifiedBy = 'INOVAR+AZ " & versao & "', ModifiedOn = GETDATE() " & _
                                                   "FROM C_Curso " & _
                                                        "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso " & _
                                                        "JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular " & _
                                                   "WHERE Codigo_Interno = 277 AND CursoOficial = 1 AND FK_GrupoOpcaoDisciplinar IN (22, 24)", 0)

        ' Every key is looked up by designation before any course is created. A missing
        ' designation therefore stops the method before the inserts, but after the two updates
        ' above have already run. Rows(0) throws when the query returns no row. When several rows
        ' share a designation, only the first is used.
        Dim tmp As String = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
        ' The option-group keys are read through the Misi connection, while every insert below
        ' goes through Basico. The group keys stored in the new matrix rows only line up if both
        ' connections see the same option groups.
        Dim sqlMISI As String = String.Format(tmp, "Língua Estrangeira I")
        ' CInt throws InvalidCastException if the key column comes back NULL.
        Dim pkGrupoOpcaoEst1 As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Misi, sqlMISI).Tables(0).Rows(0)(0))
        ' The second group name reuses the same template and makes a separate query on the Misi
        ' connection. Nothing compares the three results. If two designations ever returned the
        ' same key, the Est1, Est2 and Est3 matrix rows below would still be inserted as separate
        ' rows, but with identical group keys.
        sqlMISI = String.Format(tmp, "Língua Estrangeira II")
        ' pkGrupoOpcaoEst2 goes with subjects 13 to 16 in the second set of four language ordinals
        ' of each component. In the general component of every course these are ordinals 7 to 10.
        Dim pkGrupoOpcaoEst2 As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Misi, sqlMISI).Tables(0).Rows(0)(0))
        ' The third name differs from the second only by one more trailing I. The equality test in
        ' the WHERE clause keeps the three names apart. A prefix or LIKE match on the first name
        ' would also catch the two longer ones.
        sqlMISI = String.Format(tmp, "Língua Estrangeira III")
        ' pkGrupoOpcaoEst3 goes with the last four language rows, ordinals 11 to 14 in the general
        ' component. These three group variables are the only non-zero values passed as the last
        ' argument of any matrix call in this method.
        Dim pkGrupoOpcaoEst3 As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Misi, sqlMISI).Tables(0).Rows(0)(0))

        ' The designations must match the stored Designacao text as written, including accents
        ' where they appear. The comparison follows the database collation.
        tmp = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"
        ' tmp is reassigned here, so the option-group template is no longer available. Every
        ' lookup from here on reads the subject-type table through Basico, the same connection
        ' used for the course, matrix, distribution and limit rows. This name is written without
        ' an accent on its last word.
        Dim sqlBasico As String = String.Format(tmp, "Geral Obrigatoria")
        ' In each course this key is passed to four distributions, ordinals 1, 2, 15 and 16. It
        ' also becomes the Fk_TipoDisciplina of the first limit row in each batch.
        Dim pkTipoDiscGeralObrig As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))
        ' This type is given to the twelve general language rows, ordinals 3 to 14, in every
        ' course, and to no other row. Its limit row is always the second INSERT of a batch.
        sqlBasico = String.Format(tmp, "Geral Língua Estrangeira")
        ' Only the distributions refer to this key, while the group keys from the Misi lookups go
        ' on the matrix rows. A language row is therefore linked to its group through its matrix
        ' row and to its type through its distribution.
        Dim pkTipoDiscLinguaEst As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))

        ' Each specific type (mandatory, B, C and D) has its own key here and its own limit row
        ' per course below.
        sqlBasico = String.Format(tmp, "Especifica Obrigatoria")
        ' The specific mandatory key is given to one distribution per course, always ordinal 17,
        ' and to the third limit row of each batch.
        Dim pkTipoDiscEspecificoObrig As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))
        sqlBasico = String.Format(tmp, "Especifica B")
        ' Type B covers ordinals 18 to 20 in courses 278, 279 and 281. In course 280 it covers
        ' ordinals 18 to 33, which also include twelve language repeats. Every B distribution in
        ' the method is 6, 6, 0 with True as its second argument.
        Dim pkTipoDiscEspecificoB As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))
        sqlBasico = String.Format(tmp, "Especifica C")
        ' Type C covers ordinals 21 to 24 in course 278, 21 to 23 in courses 279 and 281, and 34
        ' to 51 in course 280. This key also fills Fk_TipoDisciplinaConjunto on each D limit row.
        Dim pkTipoDiscEspecificoC As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))
        sqlBasico = String.Format(tmp, "Especifica D")
        ' Type D covers ordinals 25 to 46 in course 278, 24 to 43 in 279, 52 to 58 in 280 and 24
        ' to 45 in 281. Every C and D distribution in the method is 0, 0, 4.
        Dim pkTipoDiscEspecificoD As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))
        ' The religious-orientation type is used for one subject per course, always the last
        ' ordinal.
        sqlBasico = String.Format(tmp, "Orientacao Religiosa")
        ' The ten keys are now held in locals and shared by all four course blocks below. No block
        ' looks up a type or group again, so every new row written in this run gets the keys read
        ' here.
        Dim pkTipoDiscOrientReligioso As Integer = CInt(GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sqlBasico).Tables(0).Rows(0)(0))

        ' Each course has its own guard, so a database that already holds some of courses 278 to
        ' 281 gets only the missing ones. The guard takes only the course code. If a later step in
        ' this block throws after the course row exists, the next run skips the whole block, and
        ' the rows that were not written stay missing.
        If (Not Me.VerificaSeCursoExiste(278)) Then
            ' Keep this code equal to the one passed to VerificaSeCursoExiste, which decides
            ' whether this block runs. The return value is the new course key that every matrix
            ' row and limit row below refers to.
            Dim pkCurso278 As Integer = Me.CriaCursoSecundarioDepoisDe13072012("Curso Científico-Humanístico de Ciências e Tecnologias", "DEC. LEI 139/2012", 278)
            ' Each call returns the new matrix key that a distribution call below needs, so all
            ' matrix rows are created before their distributions. The third argument is the
            ' ordinal, running upward within the course. A group key of 0 is passed for subjects
            ' outside the foreign-language groups.
            Dim pkMatriz278_1 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 168, 1, "Geral", 12, 0)
            ' Ordinals 1 and 2 (subjects 168 and 379) are passed the same way in all four courses:
            ' Geral, 12 as the fifth argument and no group. They are also the only general rows
            ' whose distributions pass True.
            Dim pkMatriz278_2 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 379, 2, "Geral", 12, 0)
            ' Subjects 13 to 16 are created three times, once for each of the groups Est1, Est2
            ' and Est3, giving twelve separate matrix rows at ordinals 3 to 14. Each repetition
            ' has its own key and its own distribution. The same four subjects repeat in the
            ' Específica component at ordinals 34 to 45.
            Dim pkMatriz278_3 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 3, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz278_4 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 4, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz278_5 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 5, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz278_6 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 6, "Geral", 8, pkGrupoOpcaoEst1)
            ' Ordinals 7 to 10 repeat subjects 13 to 16 in the same order, but with
            ' pkGrupoOpcaoEst2. Only the group key tells these rows apart from ordinals 3 to 6 for
            ' the same subjects.
            Dim pkMatriz278_7 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 7, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz278_8 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 8, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz278_9 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 9, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz278_10 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 10, "Geral", 8, pkGrupoOpcaoEst2)
            ' Ordinals 11 to 14 finish the general language block with pkGrupoOpcaoEst3. After
            ' them the general component has only two more rows, both without a group.
            Dim pkMatriz278_11 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 11, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz278_12 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 12, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz278_13 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 13, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz278_14 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 14, "Geral", 8, pkGrupoOpcaoEst3)
            ' Subject 185 at ordinal 15 has no group and passes 8 as its fifth argument, like the
            ' language rows before it.
            Dim pkMatriz278_15 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 185, 15, "Geral", 8, 0)
            ' In this course subject 20 passes 8 as its fifth argument. Courses 279, 280 and 281
            ' pass 12 for the same subject at the same ordinal, so check this value when copying a
            ' block from one course to another.
            Dim pkMatriz278_16 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 20, 16, "Geral", 8, 0)
            ' Ordinal 17 is the only row of the specific mandatory type in this course, and its
            ' distribution is 6, 6, 6.
            Dim pkMatriz278_17 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 202, 17, "Específica", 18, 0)
            ' Ordinals 18 to 20 are the three B subjects of this course. Their fifth arguments are
            ' 14, 14 and 12, and each gets a 6, 6, 0 distribution with True.
            Dim pkMatriz278_18 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 186, 18, "Específica", 14, 0)
            Dim pkMatriz278_19 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 203, 19, "Específica", 14, 0)
            Dim pkMatriz278_20 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 189, 20, "Específica", 12, 0)
            ' Ordinals 21 to 24 each pass 7 as the fifth argument and become the four C rows of
            ' this course. In course 281 the C rows are likewise the ones that pass 7.
            Dim pkMatriz278_21 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 187, 21, "Específica", 7, 0)
            Dim pkMatriz278_22 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 190, 22, "Específica", 7, 0)
            Dim pkMatriz278_23 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 191, 23, "Específica", 7, 0)
            Dim pkMatriz278_24 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 188, 24, "Específica", 7, 0)
            ' From ordinal 25 on, every specific row passes 6 as the fifth argument, except
            ' ordinal 41 below. Every row from 25 through 46 becomes type D in the distributions.
            Dim pkMatriz278_25 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 192, 25, "Específica", 6, 0)
            Dim pkMatriz278_26 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 193, 26, "Específica", 6, 0)
            Dim pkMatriz278_27 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 194, 27, "Específica", 6, 0)
            Dim pkMatriz278_28 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 195, 28, "Específica", 6, 0)
            Dim pkMatriz278_29 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 196, 29, "Específica", 6, 0)
            Dim pkMatriz278_30 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 197, 30, "Específica", 6, 0)
            Dim pkMatriz278_31 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 198, 31, "Específica", 6, 0)
            Dim pkMatriz278_32 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 199, 32, "Específica", 6, 0)
            Dim pkMatriz278_33 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 200, 33, "Específica", 6, 0)
            ' Subject 13 with group Est1 now appears for the second time in this course: at
            ' ordinal 34 in Específica, after ordinal 3 in Geral. The two rows get separate matrix
            ' keys and different types, LinguaEst and D.
            Dim pkMatriz278_34 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 34, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz278_35 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 35, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz278_36 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 36, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz278_37 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 37, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz278_38 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 38, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz278_39 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 39, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz278_40 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 40, "Específica", 6, pkGrupoOpcaoEst2)
            ' This row passes 5 as its fifth argument. Every other Específica language row in this
            ' course, and in courses 279 and 281, passes 6.
            Dim pkMatriz278_41 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 41, "Específica", 5, pkGrupoOpcaoEst2)
            Dim pkMatriz278_42 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 13, 42, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz278_43 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 14, 43, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz278_44 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 15, 44, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz278_45 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 16, 45, "Específica", 6, pkGrupoOpcaoEst3)
            ' In every course, subject 201 comes right after the last language repeat: ordinal 46
            ' here, 43 in 279, 50 in 280 and 45 in 281. It is type D everywhere except course 280,
            ' where it is C.
            Dim pkMatriz278_46 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 201, 46, "Específica", 6, 0)
            ' The ordinal passed here is 48, not 47. Ordinals come from this argument, not from
            ' the variable name.
            Dim pkMatriz278_47 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso278, 12, 48, "Específica", 6, 0)

            ' Each distribution is tied to its matrix row only through the variable name. When
            ' adding or removing a subject, change both lists together, or a distribution lands on
            ' the wrong subject. The three trailing numbers are one value per year, and a 0 gives
            ' the subject nothing in that year.
            Me.CriaDistribuicaoSec(pkMatriz278_1, True, pkTipoDiscGeralObrig, 4, 4, 5)
            ' Ordinal 2 gets the same 4, 4, 5 as ordinal 1. Apart from the 6, 6, 6 specific
            ' mandatory row, these two rows are the only ones in any course with more than 4 in
            ' the third year.
            Me.CriaDistribuicaoSec(pkMatriz278_2, True, pkTipoDiscGeralObrig, 4, 4, 5)
            ' Foreign-language rows carry values only in the first two years (4, 4, 0). This
            ' matches the LinguaEst limits below: exactly one choice in the 10th and 11th years
            ' and none in the 12th.
            Me.CriaDistribuicaoSec(pkMatriz278_3, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_4, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_5, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_6, False, pkTipoDiscLinguaEst, 4, 4, 0)
            ' pkMatriz278_7 to _10 are the Est2 rows. In this course each variable suffix equals
            ' its ordinal up to 46, and that is what keeps each distribution paired with the right
            ' matrix row.
            Me.CriaDistribuicaoSec(pkMatriz278_7, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_8, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_9, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_10, False, pkTipoDiscLinguaEst, 4, 4, 0)
            ' pkMatriz278_11 to _14 are the Est3 rows, the last four that get the LinguaEst type.
            Me.CriaDistribuicaoSec(pkMatriz278_11, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_12, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_13, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_14, False, pkTipoDiscLinguaEst, 4, 4, 0)
            ' Ordinal 15 has the general mandatory type, like ordinals 1 and 2, but passes False
            ' as its second argument, as ordinal 16 does next. All four courses pair this type and
            ' flag the same way.
            Me.CriaDistribuicaoSec(pkMatriz278_15, False, pkTipoDiscGeralObrig, 4, 4, 0)
            ' Subject 20 carries values in all three years (4, 4, 4), while subject 185 above
            ' stops after the second year (4, 4, 0). Of the general mandatory rows, only ordinals
            ' 1, 2 and 16 have a value in the third year.
            Me.CriaDistribuicaoSec(pkMatriz278_16, False, pkTipoDiscGeralObrig, 4, 4, 4)
            ' The specific mandatory row passes True. In this course True is passed only for
            ' ordinals 1, 2, 17, 18, 19 and 20.
            Me.CriaDistribuicaoSec(pkMatriz278_17, True, pkTipoDiscEspecificoObrig, 6, 6, 6)
            ' This course has three B rows, so the exact count of two in each of the first two
            ' years means picking two of these three.
            Me.CriaDistribuicaoSec(pkMatriz278_18, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_19, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz278_20, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' C and D rows are 0, 0, 4, so they count only in the third year. This agrees with the
            ' limits below, which allow no C or D subject in the 10th and 11th years.
            Me.CriaDistribuicaoSec(pkMatriz278_21, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_22, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_23, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_24, False, pkTipoDiscEspecificoC, 0, 0, 4)
            ' Ordinal 25 starts the nine non-language D rows, ordinals 25 to 33 with subjects 192
            ' to 200. Together with the twelve language repeats and subject 201, this gives
            ' twenty-two D rows in this course.
            Me.CriaDistribuicaoSec(pkMatriz278_25, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_26, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_27, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_28, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_29, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_30, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_31, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_32, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' Ordinal 33, subject 200, is the last non-language D row before the language repeats.
            Me.CriaDistribuicaoSec(pkMatriz278_33, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' The Específica repeats of languages 13 to 16 are classed as type D. In the 12th year
            ' they fall under the D limits, not under the LinguaEst limits, which are 0 in that
            ' year.
            Me.CriaDistribuicaoSec(pkMatriz278_34, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' The variable suffix still matches the ordinal here. _34 to _45 are the repeat rows
            ' for groups Est1, Est2 and Est3 in turn, four rows per group.
            Me.CriaDistribuicaoSec(pkMatriz278_35, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_36, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_37, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_38, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_39, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_40, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' pkMatriz278_41 gets the same D distribution as its neighbours, even though its
            ' matrix row passed 5 rather than 6 as the fifth argument. Distribution values here do
            ' not follow that argument.
            Me.CriaDistribuicaoSec(pkMatriz278_41, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_42, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_43, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_44, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz278_45, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' Subject 201 is the last D row of this course. The next distribution is the religious
            ' one, bound to pkMatriz278_47, which was created with ordinal 48.
            Me.CriaDistribuicaoSec(pkMatriz278_46, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' Last ordinal of the course. Its limit row allows 0 to 1 per year rather than a fixed
            ' count.
            Me.CriaDistribuicaoSec(pkMatriz278_47, False, pkTipoDiscOrientReligioso, 2, 2, 2)

            ' The seven INSERTs are joined with "; " and sent as one batch in a single ExecuteSQL
            ' call. Only Integer keys are spliced into the text. These rows carry a fixed
            ' CreatedBy and ModifiedBy label rather than versao, so they cannot be traced to the
            ' upgrade version through those columns.
            Dim sql2012 As String = String.Empty
            ' Minimum equals maximum in every year. The general mandatory type therefore requires
            ' exactly 3 subjects in the 10th year, exactly 3 in the 11th and exactly 2 in the
            ' 12th. In this block Fk_TipoDisciplinaConjunto is 0 on every row except the C and D
            ' pair.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscGeralObrig & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' A limit row holds only a course key and type keys, with no group column. So all
            ' twelve LinguaEst rows, four per group key, count against this one row.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscLinguaEst & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' The specific mandatory type requires exactly 1 subject in every year. This matches
            ' the single 6, 6, 6 row at ordinal 17.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscEspecificoObrig & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Type B requires exactly 2 choices in the 10th and 11th years and none in the 12th.
            ' This matches the B distributions of 6, 6, 0.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscEspecificoB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Types C and D point at each other through Fk_TipoDisciplinaConjunto, with one row
            ' each way, so change both rows together. In the 12th year, C allows 1 to 2 subjects
            ' and D allows 0 to 1. In the 10th and 11th years both are 0, which matches their
            ' distributions of 0, 0, 4.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscEspecificoC & "," & pkTipoDiscEspecificoD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' In both rows of the pair, the partner key is joined with a comma and no space, while
            ' courses 280 and 281 write a space there. The statement the database gets is
            ' equivalent either way. Each partner key is a type key fetched at the start, not a
            ' row inserted in this batch.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscEspecificoD & "," & pkTipoDiscEspecificoC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Religious orientation allows 0 to 1 in each year, so it can be taken or left every
            ' year. Its distribution gives 2 in all three years.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso278 & ", " & pkTipoDiscOrientReligioso & ",0 , 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Runs only after the course and all its matrix and distribution rows exist. The limit
            ' rows refer only to the course key and type keys.
            Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql2012, 0)
        End If

        ' Same layout as course 278: the general component runs from ordinal 1 to 16 and the
        ' specific component starts at 17. The courses differ in their specific subjects and in
        ' how many C and D rows there are.
        If (Not Me.VerificaSeCursoExiste(279)) Then
            ' Course 279 is created the same way as 278, with the same decree text. Its code must
            ' again match the argument of the VerificaSeCursoExiste guard just above.
            Dim pkCurso279 As Integer = Me.CriaCursoSecundarioDepoisDe13072012("Curso Científico-Humanístico de Ciências Socioeconómicas", "DEC. LEI 139/2012", 279)
            ' Ordinals 1 to 16 repeat course 278 subject for subject and group for group. The only
            ' difference is subject 20 at ordinal 16, which passes 12 here instead of 8.
            Dim pkMatriz279_1 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 168, 1, "Geral", 12, 0)
            Dim pkMatriz279_2 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 379, 2, "Geral", 12, 0)
            Dim pkMatriz279_3 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 3, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz279_4 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 4, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz279_5 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 5, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz279_6 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 6, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz279_7 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 7, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz279_8 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 8, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz279_9 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 9, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz279_10 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 10, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz279_11 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 11, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz279_12 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 12, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz279_13 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 13, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz279_14 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 14, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz279_15 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 185, 15, "Geral", 8, 0)
            Dim pkMatriz279_16 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 20, 16, "Geral", 12, 0)
            ' Ordinal 17 uses subject 202 with 18 as the fifth argument, the same specific
            ' mandatory subject and value as in course 278.
            Dim pkMatriz279_17 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 202, 17, "Específica", 18, 0)
            ' Subjects 204, 205 and 206 at ordinals 18 to 20 each pass 12 and are this course's
            ' three B rows. Subject 205 is also a B row in course 280, at ordinal 18.
            Dim pkMatriz279_18 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 204, 18, "Específica", 12, 0)
            Dim pkMatriz279_19 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 205, 19, "Específica", 12, 0)
            Dim pkMatriz279_20 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 206, 20, "Específica", 12, 0)
            ' From ordinal 21 on, every remaining row passes 6 as the fifth argument. No row in
            ' this course passes 7 or 14.
            Dim pkMatriz279_21 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 197, 21, "Específica", 6, 0)
            Dim pkMatriz279_22 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 199, 22, "Específica", 6, 0)
            ' Within this method, subject 207 appears only in courses 279 and 280. Here it is the
            ' C row at ordinal 23, and in course 280 it is the C row at ordinal 51.
            Dim pkMatriz279_23 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 207, 23, "Específica", 6, 0)
            ' Subjects 192 to 196 come next at ordinals 24 to 28, then 198 and 200 at ordinals 29
            ' and 30. Subjects 197 and 199 were placed earlier, at ordinals 21 and 22, as C rows.
            Dim pkMatriz279_24 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 192, 24, "Específica", 6, 0)
            Dim pkMatriz279_25 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 193, 25, "Específica", 6, 0)
            Dim pkMatriz279_26 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 194, 26, "Específica", 6, 0)
            Dim pkMatriz279_27 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 195, 27, "Específica", 6, 0)
            Dim pkMatriz279_28 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 196, 28, "Específica", 6, 0)
            Dim pkMatriz279_29 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 198, 29, "Específica", 6, 0)
            Dim pkMatriz279_30 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 200, 30, "Específica", 6, 0)
            ' The Específica language repeats start at ordinal 31 here, three places earlier than
            ' in course 278. This course has fourteen specific rows before them (ordinals 17 to
            ' 30), against seventeen in 278.
            Dim pkMatriz279_31 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 31, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz279_32 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 32, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz279_33 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 33, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz279_34 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 34, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz279_35 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 35, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz279_36 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 36, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz279_37 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 37, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz279_38 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 38, "Específica", 6, pkGrupoOpcaoEst2)
            ' Ordinals 39 to 42 are the Est3 repeats, the last language rows of this course.
            Dim pkMatriz279_39 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 13, 39, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz279_40 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 14, 40, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz279_41 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 15, 41, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz279_42 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 16, 42, "Específica", 6, pkGrupoOpcaoEst3)
            ' Subject 201 is at ordinal 43, and subject 12 follows as the last row. Course 279
            ' ends at ordinal 44 with no gap in its numbering, and every variable suffix equals
            ' its ordinal.
            Dim pkMatriz279_43 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 201, 43, "Específica", 6, 0)
            ' Subject 12 is the last ordinal and uses the religious-orientation type in its
            ' distribution below.
            Dim pkMatriz279_44 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso279, 12, 44, "Específica", 6, 0)

            ' The distribution list follows course 278 for ordinals 1 to 20, including True on
            ' ordinals 1, 2 and 17 to 20. Only the C and D assignment from ordinal 21 on is
            ' different.
            Me.CriaDistribuicaoSec(pkMatriz279_1, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz279_2, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz279_3, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_4, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_5, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_6, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_7, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_8, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_9, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_10, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_11, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_12, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_13, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_14, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_15, False, pkTipoDiscGeralObrig, 4, 4, 0)
            ' Ordinal 16 keeps 4, 4, 4 here even though its matrix row passed 12, while course 278
            ' passed 8 and got the same distribution.
            Me.CriaDistribuicaoSec(pkMatriz279_16, False, pkTipoDiscGeralObrig, 4, 4, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_17, True, pkTipoDiscEspecificoObrig, 6, 6, 6)
            Me.CriaDistribuicaoSec(pkMatriz279_18, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_19, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz279_20, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' Here only three subjects are type C (ordinals 21 to 23). Ordinals 24 to 43,
            ' including the Específica language repeats, are type D.
            Me.CriaDistribuicaoSec(pkMatriz279_21, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_22, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_23, False, pkTipoDiscEspecificoC, 0, 0, 4)
            ' Ordinal 24 starts the D rows. With ordinals 24 to 43 this course has twenty D rows,
            ' against three C rows.
            Me.CriaDistribuicaoSec(pkMatriz279_24, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_25, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_26, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_27, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_28, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_29, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_30, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_31, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_32, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_33, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_34, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_35, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_36, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_37, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_38, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_39, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_40, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_41, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_42, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz279_43, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' Religious orientation again gets 2, 2, 2, on the final ordinal, 44.
            Me.CriaDistribuicaoSec(pkMatriz279_44, False, pkTipoDiscOrientReligioso, 2, 2, 2)

            ' These limit rows are identical to those of course 278, with only the course key
            ' changing.
            Dim sql2012 As String = String.Empty
            ' The batch is built in the same order as for course 278, starting with general
            ' mandatory and ending with religious orientation. Every value spliced into it is
            ' pkCurso279 or one of the type keys read at the start.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscGeralObrig & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscLinguaEst & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscEspecificoObrig & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscEspecificoB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' The C row names D as its partner, and the next row names C, the same two-way link as
            ' in course 278.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscEspecificoC & "," & pkTipoDiscEspecificoD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscEspecificoD & "," & pkTipoDiscEspecificoC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' This row writes ", 0, 0, 1," with a space before the first zero, while the 278
            ' version writes ",0 , 0, 1,". Both give Fk_TipoDisciplinaConjunto 0 and the same 0 to
            ' 1 range in every year.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso279 & ", " & pkTipoDiscOrientReligioso & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' One ExecuteSQL call writes all seven limit rows for course 279. It runs only after
            ' all forty-four matrix rows and their distributions have been created.
            Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql2012, 0)
        End If

        ' In this course languages 13 to 16 in groups Est1 to Est3 also appear as specific
        ' subjects at ordinals 20 to 31 with a weight of 14. Together with ordinals 18, 19, 32 and
        ' 33 they form sixteen B rows, and the B limit below still allows exactly 2 choices per
        ' year.
        If (Not Me.VerificaSeCursoExiste(280)) Then
            ' Course 280 has the largest matrix in this method, fifty-nine rows, because its
            ' languages appear three times: in Geral, as B rows and as C rows.
            Dim pkCurso280 As Integer = Me.CriaCursoSecundarioDepoisDe13072012("Curso Científico-Humanístico de Línguas e Humanidades", "DEC. LEI 139/2012", 280)
            Dim pkMatriz280_1 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 168, 1, "Geral", 12, 0)
            Dim pkMatriz280_2 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 379, 2, "Geral", 12, 0)
            Dim pkMatriz280_3 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 3, "Geral", 8, pkGrupoOpcaoEst1)
            ' In group Est1 this course puts subject 15 at ordinal 4 and subject 14 at ordinal 5,
            ' the reverse of courses 278, 279 and 281. The Est2 and Est3 sets go back to the order
            ' 13, 14, 15, 16.
            Dim pkMatriz280_4 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 4, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz280_5 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 5, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz280_6 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 6, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz280_7 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 7, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz280_8 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 8, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz280_9 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 9, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz280_10 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 10, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz280_11 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 11, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz280_12 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 12, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz280_13 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 13, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz280_14 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 14, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz280_15 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 185, 15, "Geral", 8, 0)
            ' Subject 20 at ordinal 16 passes 12 here, as it does in courses 279 and 281.
            Dim pkMatriz280_16 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 20, 16, "Geral", 12, 0)
            ' The specific mandatory subject of this course is 208, not 202, again with 18 as the
            ' fifth argument.
            Dim pkMatriz280_17 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 208, 17, "Específica", 18, 0)
            ' Ordinals 18 and 19 hold subjects 205 and 209, each passing 12. They open the block
            ' of sixteen B rows.
            Dim pkMatriz280_18 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 205, 18, "Específica", 12, 0)
            Dim pkMatriz280_19 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 209, 19, "Específica", 12, 0)
            ' The first Específica repeat set passes 14 as the fifth argument. These are the only
            ' language rows in the method that pass 14. The second set, at ordinals 37 to 48,
            ' passes 6.
            Dim pkMatriz280_20 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 20, "Específica", 14, pkGrupoOpcaoEst1)
            Dim pkMatriz280_21 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 21, "Específica", 14, pkGrupoOpcaoEst1)
            Dim pkMatriz280_22 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 22, "Específica", 14, pkGrupoOpcaoEst1)
            Dim pkMatriz280_23 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 23, "Específica", 14, pkGrupoOpcaoEst1)
            Dim pkMatriz280_24 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 24, "Específica", 14, pkGrupoOpcaoEst2)
            Dim pkMatriz280_25 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 25, "Específica", 14, pkGrupoOpcaoEst2)
            Dim pkMatriz280_26 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 26, "Específica", 14, pkGrupoOpcaoEst2)
            Dim pkMatriz280_27 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 27, "Específica", 14, pkGrupoOpcaoEst2)
            Dim pkMatriz280_28 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 28, "Específica", 14, pkGrupoOpcaoEst3)
            Dim pkMatriz280_29 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 29, "Específica", 14, pkGrupoOpcaoEst3)
            Dim pkMatriz280_30 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 30, "Específica", 14, pkGrupoOpcaoEst3)
            Dim pkMatriz280_31 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 31, "Específica", 14, pkGrupoOpcaoEst3)
            ' Subjects 210 and 211 at ordinals 32 and 33 end the B block, each passing 12. Neither
            ' appears in any other course of this method.
            Dim pkMatriz280_32 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 210, 32, "Específica", 12, 0)
            Dim pkMatriz280_33 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 211, 33, "Específica", 12, 0)
            ' Ordinals 34 to 36 (subjects 198, 199 and 212) start the C rows, which in this course
            ' run through ordinal 51.
            Dim pkMatriz280_34 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 198, 34, "Específica", 6, 0)
            Dim pkMatriz280_35 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 199, 35, "Específica", 6, 0)
            Dim pkMatriz280_36 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 212, 36, "Específica", 6, 0)
            ' The second repeat of subjects 13 to 16 for each group starts here. In course 280
            ' every language and group pair therefore exists three times: for example, subject 13
            ' with Est1 sits at ordinals 3, 20 and 37.
            Dim pkMatriz280_37 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 37, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz280_38 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 38, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz280_39 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 39, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz280_40 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 40, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz280_41 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 41, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz280_42 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 42, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz280_43 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 43, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz280_44 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 44, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz280_45 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 13, 45, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz280_46 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 14, 46, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz280_47 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 15, 47, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz280_48 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 16, 48, "Específica", 6, pkGrupoOpcaoEst3)
            ' Subject 213 appears only in this course. Like 201 and 207 after it, it is still a C
            ' row.
            Dim pkMatriz280_49 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 213, 49, "Específica", 6, 0)
            Dim pkMatriz280_50 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 201, 50, "Específica", 6, 0)
            Dim pkMatriz280_51 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 207, 51, "Específica", 6, 0)
            ' Ordinal 52, subject 192, is the first D row. Subjects 192 to 197 and 200, at
            ' ordinals 52 to 58, are this course's seven D rows.
            Dim pkMatriz280_52 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 192, 52, "Específica", 6, 0)
            Dim pkMatriz280_53 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 193, 53, "Específica", 6, 0)
            Dim pkMatriz280_54 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 194, 54, "Específica", 6, 0)
            Dim pkMatriz280_55 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 195, 55, "Específica", 6, 0)
            Dim pkMatriz280_56 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 196, 56, "Específica", 6, 0)
            Dim pkMatriz280_57 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 197, 57, "Específica", 6, 0)
            Dim pkMatriz280_58 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 200, 58, "Específica", 6, 0)
            ' Subject 12 is at ordinal 59, the highest ordinal passed anywhere in this method.
            Dim pkMatriz280_59 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso280, 12, 59, "Específica", 6, 0)

            ' The distributions for course 280 follow the matrix variables in order, and each
            ' variable suffix equals the ordinal its matrix row was given.
            Me.CriaDistribuicaoSec(pkMatriz280_1, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz280_2, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz280_3, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_4, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_5, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_6, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_7, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_8, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_9, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_10, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_11, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_12, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_13, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_14, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_15, False, pkTipoDiscGeralObrig, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_16, False, pkTipoDiscGeralObrig, 4, 4, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_17, True, pkTipoDiscEspecificoObrig, 6, 6, 6)
            ' Every distribution from ordinal 18 to 33 passes True with 6, 6, 0. This course
            ' therefore has nineteen True rows: ordinals 1, 2 and 17, plus the sixteen B rows.
            Me.CriaDistribuicaoSec(pkMatriz280_18, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_19, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' The language rows at ordinals 20 to 31 follow the same 6, 6, 0 pattern as the other
            ' B subjects. They are counted against the B limit, not the LinguaEst limit.
            Me.CriaDistribuicaoSec(pkMatriz280_20, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_21, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_22, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_23, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_24, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_25, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_26, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_27, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_28, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_29, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_30, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_31, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz280_32, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' Ordinal 33 is the last B row. From here on, the second argument is False for the
            ' rest of this course.
            Me.CriaDistribuicaoSec(pkMatriz280_33, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' In this course the Específica language repeats (ordinals 37 to 48) and subjects 213,
            ' 201 and 207 are type C, not D as in the other three courses. Only ordinals 52 to 58
            ' are type D.
            Me.CriaDistribuicaoSec(pkMatriz280_34, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_35, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_36, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_37, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_38, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_39, False, pkTipoDiscEspecificoC, 0, 0, 4)
            ' Ordinals 37 to 48 are the second language repeats. Each is C with 0, 0, 4, so in the
            ' 12th year they count toward the same C range as subjects 198, 199, 212, 213, 201 and
            ' 207: eighteen C rows in all.
            Me.CriaDistribuicaoSec(pkMatriz280_40, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_41, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_42, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_43, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_44, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_45, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_46, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_47, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_48, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_49, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_50, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_51, False, pkTipoDiscEspecificoC, 0, 0, 4)
            ' This course has eighteen C rows and seven D rows, the reverse of the balance in the
            ' other three courses. The limit rows below still keep the same C and D ranges.
            Me.CriaDistribuicaoSec(pkMatriz280_52, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_53, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_54, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_55, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_56, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_57, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz280_58, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' The religious row is bound to pkMatriz280_59, at ordinal 59.
            Me.CriaDistribuicaoSec(pkMatriz280_59, False, pkTipoDiscOrientReligioso, 2, 2, 2)

            ' Same limit rows as courses 278 and 279, with only the course key changing.
            Dim sql2012 As String = String.Empty
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscGeralObrig & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscLinguaEst & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscEspecificoObrig & ", 0, 1, 1, 1, 1, 1, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscEspecificoB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' Here the partner key is joined with a comma and a space. The statement is equivalent
            ' to the versions for 278 and 279.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscEspecificoC & ", " & pkTipoDiscEspecificoD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscEspecificoD & ", " & pkTipoDiscEspecificoC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso280 & ", " & pkTipoDiscOrientReligioso & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' This runs once for the block, after the fifty-nine matrix rows and their
            ' distributions exist.
            Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql2012, 0)
        End If

        ' Same layout as course 278, with its own specific subjects at ordinals 17 to 23. Ordinal
        ' 17 here passes 19 as the per-subject number instead of 18.
        If (Not Me.VerificaSeCursoExiste(281)) Then
            ' Course 281 is the fourth code checked by the guards. Like the others, its course row
            ' is created before any of its matrix rows, since they all need its key.
            Dim pkCurso281 As Integer = Me.CriaCursoSecundarioDepoisDe13072012("Curso Científico-Humanístico de Artes Visuais", "DEC. LEI 139/2012", 281)
            ' Ordinals 1 to 16 are the same as in course 279: the same subjects, groups and fifth
            ' arguments, including 12 for subject 20 at ordinal 16.
            Dim pkMatriz281_1 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 168, 1, "Geral", 12, 0)
            Dim pkMatriz281_2 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 379, 2, "Geral", 12, 0)
            Dim pkMatriz281_3 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 3, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz281_4 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 4, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz281_5 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 5, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz281_6 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 6, "Geral", 8, pkGrupoOpcaoEst1)
            Dim pkMatriz281_7 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 7, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz281_8 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 8, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz281_9 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 9, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz281_10 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 10, "Geral", 8, pkGrupoOpcaoEst2)
            Dim pkMatriz281_11 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 11, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz281_12 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 12, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz281_13 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 13, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz281_14 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 14, "Geral", 8, pkGrupoOpcaoEst3)
            Dim pkMatriz281_15 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 185, 15, "Geral", 8, 0)
            Dim pkMatriz281_16 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 20, 16, "Geral", 12, 0)
            ' Subject 214 is this course's specific mandatory subject and appears in no other
            ' course of this method.
            Dim pkMatriz281_17 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 214, 17, "Específica", 19, 0)
            ' Subject 189 is also a B row in course 278, at ordinal 20, and passes 12 there as
            ' well. Here it is joined by subjects 215 and 216.
            Dim pkMatriz281_18 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 189, 18, "Específica", 12, 0)
            Dim pkMatriz281_19 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 215, 19, "Específica", 12, 0)
            Dim pkMatriz281_20 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 216, 20, "Específica", 12, 0)
            ' Subjects 217 to 219 at ordinals 21 to 23 each pass 7 and become this course's three
            ' C rows. None of the three appears in another course.
            Dim pkMatriz281_21 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 217, 21, "Específica", 7, 0)
            Dim pkMatriz281_22 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 218, 22, "Específica", 7, 0)
            Dim pkMatriz281_23 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 219, 23, "Específica", 7, 0)
            ' Ordinals 24 to 32 hold subjects 192 to 200 in ascending order, each passing 6. All
            ' of them become D rows.
            Dim pkMatriz281_24 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 192, 24, "Específica", 6, 0)
            Dim pkMatriz281_25 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 193, 25, "Específica", 6, 0)
            Dim pkMatriz281_26 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 194, 26, "Específica", 6, 0)
            Dim pkMatriz281_27 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 195, 27, "Específica", 6, 0)
            Dim pkMatriz281_28 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 196, 28, "Específica", 6, 0)
            Dim pkMatriz281_29 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 197, 29, "Específica", 6, 0)
            Dim pkMatriz281_30 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 198, 30, "Específica", 6, 0)
            Dim pkMatriz281_31 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 199, 31, "Específica", 6, 0)
            Dim pkMatriz281_32 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 200, 32, "Específica", 6, 0)
            ' The Específica language repeats run from ordinal 33 to 44 here, one place earlier
            ' than in course 278, because this course has one C row fewer before them.
            Dim pkMatriz281_33 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 33, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz281_34 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 34, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz281_35 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 35, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz281_36 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 36, "Específica", 6, pkGrupoOpcaoEst1)
            Dim pkMatriz281_37 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 37, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz281_38 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 38, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz281_39 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 39, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz281_40 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 40, "Específica", 6, pkGrupoOpcaoEst2)
            Dim pkMatriz281_41 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 13, 41, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz281_42 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 14, 42, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz281_43 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 15, 43, "Específica", 6, pkGrupoOpcaoEst3)
            Dim pkMatriz281_44 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 16, 44, "Específica", 6, pkGrupoOpcaoEst3)
            ' Subject 201 at ordinal 45 is the last D row.
            Dim pkMatriz281_45 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 201, 45, "Específica", 6, 0)
            ' Subject 12 at ordinal 46 is the last row. Every variable suffix in this course
            ' equals its ordinal.
            Dim pkMatriz281_46 As Integer = Me.CriaMatrizSecundarioAntesVersao2010_103(pkCurso281, 12, 46, "Específica", 6, 0)

            ' The distributions follow the pattern of course 279 for ordinals 1 to 20: True on
            ' ordinals 1, 2 and 17 to 20, with the same values per year.
            Me.CriaDistribuicaoSec(pkMatriz281_1, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz281_2, True, pkTipoDiscGeralObrig, 4, 4, 5)
            Me.CriaDistribuicaoSec(pkMatriz281_3, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_4, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_5, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_6, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_7, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_8, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_9, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_10, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_11, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_12, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_13, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_14, False, pkTipoDiscLinguaEst, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_15, False, pkTipoDiscGeralObrig, 4, 4, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_16, False, pkTipoDiscGeralObrig, 4, 4, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_17, True, pkTipoDiscEspecificoObrig, 6, 6, 6)
            Me.CriaDistribuicaoSec(pkMatriz281_18, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_19, True, pkTipoDiscEspecificoB, 6, 6, 0)
            Me.CriaDistribuicaoSec(pkMatriz281_20, True, pkTipoDiscEspecificoB, 6, 6, 0)
            ' Three C subjects (ordinals 21 to 23) carry values only in the third year. The
            ' Específica language repeats at ordinals 33 to 44 are type D.
            Me.CriaDistribuicaoSec(pkMatriz281_21, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_22, False, pkTipoDiscEspecificoC, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_23, False, pkTipoDiscEspecificoC, 0, 0, 4)
            ' Ordinal 24 starts twenty-two D rows, ordinals 24 to 45, the same number as in course
            ' 278.
            Me.CriaDistribuicaoSec(pkMatriz281_24, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_25, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_26, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_27, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_28, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_29, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_30, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_31, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_32, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_33, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_34, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_35, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_36, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_37, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_38, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_39, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_40, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_41, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_42, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_43, False, pkTipoDiscEspecificoD, 0, 0, 4)
            Me.CriaDistribuicaoSec(pkMatriz281_44, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' Ordinal 45, subject 201, is the final D row.
            Me.CriaDistribuicaoSec(pkMatriz281_45, False, pkTipoDiscEspecificoD, 0, 0, 4)
            ' The religious subject is again the last ordinal and keeps the 2, 2, 2 distribution
            ' used by every course.
            Me.CriaDistribuicaoSec(pkMatriz281_46, False, pkTipoDiscOrientReligioso, 2, 2, 2)

            ' The limit batch for course 281 is built the same way as the other three: one string
            ' of seven INSERTs and one ExecuteSQL call.
            Dim sql2012 As String = String.Empty
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscGeralObrig & ", 0, 3, 3, 3, 3, 2, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscLinguaEst & ", 0, 1, 1, 1, 1, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' This row differs from the other three courses. Fk_TipoDisciplinaConjunto is 3
            ' instead of 0, and minimum and maximum are 3 in every year instead of 1. In this
            ' course, only ordinal 17 has the specific mandatory type.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscEspecificoObrig & ", 3, 3, 3, 3, 3, 3, 3, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' B keeps exactly two in each of the first two years, against the three B rows at
            ' ordinals 18 to 20.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscEspecificoB & ", 0, 2, 2, 2, 2, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' The C and D pair and its ranges match the other courses, with a space after the
            ' comma before each partner key.
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscEspecificoC & ", " & pkTipoDiscEspecificoD & ", 0, 0, 0, 0, 1, 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscEspecificoD & ", " & pkTipoDiscEspecificoC & ", 0, 0, 0, 0, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            sql2012 &= "INSERT INTO C_OpcaoDisciplinasPorCurso (Fk_Curso, Fk_TipoDisciplina, Fk_TipoDisciplinaConjunto, Minimo10Ano, Maximo10Ano, Minimo11Ano, Maximo11Ano, Minimo12Ano, Maximo12Ano, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & pkCurso281 & ", " & pkTipoDiscOrientReligioso & ", 0, 0, 1, 0, 1, 0, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' This is the last statement of the method. Once this batch has run, all four courses
            ' exist, and a later call skips every block and runs only the two updates and the ten
            ' key lookups.
            Me.ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sql2012, 0)
        End If

    End Sub

End Class
End Namespace
