Imports LorroTix.DALENSINOBASICO.Queries
Imports LorroTix.DALENSINOBASICO.InovarDB
Imports LorroTix
Imports Newtonsoft.Json

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

#Region "Actualizações 2012"

        ''' <summary>
        ''' Upgrade step that adds the external-exam grade columns for secondary students. Only when
        ''' the link table is absent does it also create M_LigacaoExameDisciplinaENES and seed it
        ''' with fixed FK_DisciplinaENES/CodExame pairs. Everything before the existence check runs
        ''' on every call, and everything after it runs only in that case.
        ''' </summary>
        Private Sub Actualiza_2012_07_06_12_00_00()
            ' This table and the four column additions sit above the early exit, so they are
            ' attempted even when the link table already exists. Moved below the check, they would
            ' never reach databases that already have the link table.
            CriaTabela("M_ExameSecundario")
            ' The four grade columns are declared INT NULL, so they can be added to a table that
            ' already holds rows without supplying a default. Existing rows get NULL, which stays
            ' distinct from a stored grade of 0.
            CriaCampo("Nota_CE1_PontosExterno", "M_LinhaMatriculaNotasSecundario", "INT NULL")
            ' All four CriaCampo calls target M_LinhaMatriculaNotasSecundario, not the
            ' M_ExameSecundario table created just above, so none of these column additions
            ' depends on that table. The calls differ only in the column name, so each of CE1 and
            ' CE2 ends up with a PontosExterno column and an Externo column, all of the same INT
            ' NULL type.
            CriaCampo("Nota_CE2_PontosExterno", "M_LinhaMatriculaNotasSecundario", "INT NULL")
            ' Nota_CE1_Externo and Nota_CE1_PontosExterno are separate nullable columns on the
            ' same row, so one can hold a value while the other stays NULL. Code that reads them
            ' has to handle each NULL on its own rather than assume the two are filled together.
            CriaCampo("Nota_CE1_Externo", "M_LinhaMatriculaNotasSecundario", "INT NULL")
            ' This is the last column added before the guard. None of the four calls reads a
            ' column added by another, so a fifth grade column would follow the same
            ' three-argument form and sit beside these, still above the existing-table check.
            CriaCampo("Nota_CE2_Externo", "M_LinhaMatriculaNotasSecundario", "INT NULL")

            ' The guard tests only that the table exists, not that it holds rows. If the insert
            ' batch fails after CriaTabela has created the table, a later run stops here and the
            ' table keeps no seeded pairs. Editing the list below only affects databases that
            ' reach this point without the table. Databases that already ran this step keep
            ' whatever was inserted on that first run.
            If VerificaExisteTabela("M_LigacaoExameDisciplinaENES", "") Then Exit Sub
            ' The table is created only after the check, so creation and seeding happen in the
            ' same run.
            CriaTabela("M_LigacaoExameDisciplinaENES")
            ' Every pair is appended to one string, and each statement ends in "; " so the next
            ' one concatenates as a separate statement. The batch holds 238 INSERT statements in
            ' all. CodExame values are quoted literals and FK_DisciplinaENES values are unquoted
            ' numbers, and new rows follow the same form.
            Dim sql As String = "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '528'); "
            ' FK_DisciplinaENES 1 receives ten codes, more than any other value in the batch, and
            ' none of these ten appears under another FK value. A lookup by any of them returns
            ' only the row for 1, unlike the shared codes further down.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '529'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '738'); "
            ' Each row repeats the full INSERT statement with its own column list, so any single
            ' line can be deleted or moved without breaking its neighbours, as long as its
            ' trailing "; " stays in place to separate it from the next statement.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '739'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '838'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '839'); "
            ' Codes under one FK value are not kept in numeric order, as 139 after 839 shows. A
            ' new code for 1 can be appended anywhere in this group, and the set of pairs stored
            ' is the same.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '139'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '639'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '527'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (1, '239'); "
            ' One exam code can belong to several FK_DisciplinaENES values. The six codes listed
            ' for 2 are repeated for 6 and 10, so a lookup by CodExame alone can return more than
            ' one row. In the same way, 3, 7 and 11 share one set, 4, 8 and 12 share another, and
            ' 5, 9 and 13 share a third.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '121'); "
            ' The set for 2 has six codes: 121, 122, 363, 374, 501 and 801. A lookup by '121'
            ' therefore returns three rows, for 2, 6 and 10, and the caller has to pick among
            ' them.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '122'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '363'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '374'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '501'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (2, '801'); "
            ' The set for 3 is 368, 375, 547, 721, 722 and 847, again six codes. Of these, only
            ' 847 appears again from 34 onward, where it joins 353 and 354.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '368'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '375'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '547'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '721'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '722'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (3, '847'); "
            ' The set for 4 has five codes, 317, 365, 376, 425 and 517, one fewer than the sets
            ' for 2 and 3. With the five-code set for 5, the range 2 to 13 holds 3 × (6 + 6 + 5 +
            ' 5) = 66 rows.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (4, '317'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (4, '365'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (4, '376'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (4, '425'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (4, '517'); "
            ' The set for 5 is 367, 377, 426, 450 and 550. Its last code, 550, is the one that
            ' recurs from 36 onward beside 357 and 358.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (5, '367'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (5, '377'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (5, '426'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (5, '450'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (5, '550'); "
            ' The cycle restarts here: 6 repeats the set for 2. For any n from 2 to 13, the set is
            ' that of 2 + ((n − 2) mod 4). For n = 11, (11 − 2) mod 4 = 1, which selects the set
            ' for 3, as the rows for 11 below show.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '121'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '122'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '363'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '374'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '501'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (6, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '368'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '375'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '547'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '721'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '722'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (7, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (8, '317'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (8, '365'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (8, '376'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (8, '425'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (8, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (9, '367'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (9, '377'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (9, '426'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (9, '450'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (9, '550'); "
            ' The third and last cycle starts at 10. Changing a code in one shared set means
            ' editing it in all three places, for example 121 under 2, 6 and 10. Otherwise the
            ' three FK values that share the set would map to different codes.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '121'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '122'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '363'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '374'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '501'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (10, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '368'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '375'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '547'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '721'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '722'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (11, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (12, '317'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (12, '365'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (12, '376'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (12, '425'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (12, '517'); "
            ' The set for 13 closes the 2-to-13 range. Each of 5, 9 and 13 gets 550, which also
            ' appears twelve times in all across the batch.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (13, '367'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (13, '377'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (13, '426'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (13, '450'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (13, '550'); "
            ' From here to 32, each FK value gets between one and three codes of its own rather
            ' than a shared set.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (14, '161'); "
            ' From 14 to 32 the codes are not shared with any other FK value, so a lookup by one
            ' of them returns a single row. Here 14 gets two codes, 161 and 714.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (14, '714'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (15, '311'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (16, '635'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (16, '227'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (17, '715'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (17, '325'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (18, '702'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (18, '421'); "
            ' Within 14 to 32, only 19 has three codes, 708, 126 and 808. The values 15 and 20 to
            ' 32 get one code each, and 14, 16, 17 and 18 get two.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (19, '708'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (19, '126'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (19, '808'); "
            ' The thirteen values 20 to 32 each map to exactly one code in the 300s. If one of
            ' these values ever needs a second code, it is added as another row with the same FK,
            ' because the table holds one pair per row.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (20, '302'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (21, '315'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (22, '342'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (23, '320'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (24, '304'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (25, '303'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (26, '307'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (27, '310'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (28, '329'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (29, '312'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (30, '314'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (31, '319'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (32, '322'); "
            ' The code sets 351/352/801, 353/354/847, 355/356/517 and 357/358/550 recur in groups
            ' of four FK values from 33 to 65. The third code of each set also appears in the
            ' shared sets for 2 to 13, so 801, 847, 517 and 550 link to many FK values.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (33, '351'); "
            ' Within 33 to 44, the position picks the set. For FK n, (n − 33) mod 4 gives 0 for
            ' 351/352/801, 1 for 353/354/847, 2 for 355/356/517 and 3 for 357/358/550. n = 42
            ' gives (42 − 33) mod 4 = 1, so 353/354/847, as its rows show.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (33, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (33, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (34, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (34, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (34, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (35, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (35, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (35, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (36, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (36, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (36, '550'); "
            ' The second cycle of four begins at 37 and repeats the rows for 33 to 36 exactly.
            ' Each cycle adds 4 × 3 = 12 rows, so 33 to 44 holds 36.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (37, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (37, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (37, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (38, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (38, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (38, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (39, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (39, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (39, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (40, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (40, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (40, '550'); "
            ' The third cycle begins at 41. A change to any of the four three-code sets has to be
            ' repeated in every cycle that uses it, here and in the ranges 54 to 65 and 69 to 80.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (41, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (41, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (41, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (42, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (42, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (42, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (43, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (43, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (43, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (44, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (44, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (44, '550'); "
            ' Values 45 to 48 leave the cycle. 45 gets a single code, 340, and 46, 47 and 48 get
            ' two codes each, none of them shared with another FK value.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (45, '340'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (46, '621'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (46, '712'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (47, '719'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (47, '825'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (48, '723'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (48, '229'); "
            ' No rows are inserted for FK_DisciplinaENES 49 or 50, so those values have no exam
            ' code after seeding.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (51, '344'); "
            ' 51 gets one code, 344, and 52 and 53 get two each. Code 826 under 53 also appears
            ' under 67, so a lookup by '826' returns two rows.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (52, '226'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (52, '623'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (53, '732'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (53, '826'); "
            ' The 54-to-65 cycles line up from 54, not from a multiple of four. For FK n, (n − 54)
            ' mod 4 picks the set, so n = 62 gives 0 and the 351/352/801 set. Using n mod 4 alone
            ' would not fit both this range and 33 to 44, since 33 mod 4 = 1 while 54 mod 4 = 2.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (54, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (54, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (54, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (55, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (55, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (55, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (56, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (56, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (56, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (57, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (57, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (57, '550'); "
            ' After 58 and 62 below, code 801 has appeared under 2, 6, 10, 33, 37, 41, 54, 58 and
            ' 62. A lookup by '801' returns those nine rows, the highest count for 801 because the
            ' 69-to-80 range leaves it out.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (58, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (58, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (58, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (59, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (59, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (59, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (60, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (60, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (60, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (61, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (61, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (61, '550'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (62, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (62, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (62, '801'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (63, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (63, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (63, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (64, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (64, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (64, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (65, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (65, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (65, '550'); "
            ' 66 gets two codes of its own, 734 and 127, after the last 54-to-65 cycle ends at 65.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (66, '734'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (66, '127'); "
            ' 67 gets four codes, 826, 135, 327 and 835, more than any other value from 14 onward.
            ' Its 826 is the same code given to 53, so the two FK values share it.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (67, '826'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (67, '135'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (67, '327'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (67, '835'); "
            ' 68 gets a single code, 332, the last one-off value before the 69-to-80 cycles.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (68, '332'); "
            ' From 69 to 80, the 351/352 groups carry only those two codes, while the other three
            ' sets keep their third code.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (69, '351'); "
            ' The 69-to-80 cycles line up from 69, where (n − 69) mod 4 picks the set. Because the
            ' 351/352 group here has no 801, codes 847, 517 and 550 each appear twelve times in
            ' the batch while 801 appears nine.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (69, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (70, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (70, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (70, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (71, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (71, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (71, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (72, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (72, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (72, '550'); "
            ' 73 repeats 69's two codes. This range holds 3 × 2 + 9 × 3 = 33 rows, fewer than the
            ' 36 of a full three-cycle range.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (73, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (73, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (74, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (74, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (74, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (75, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (75, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (75, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (76, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (76, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (76, '550'); "
            ' 77 is the last two-code 351/352 group. Adding 801 to the 69, 73 and 77 groups would
            ' take three more rows, one per group.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (77, '351'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (77, '352'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (78, '353'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (78, '354'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (78, '847'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (79, '355'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (79, '356'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (79, '517'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (80, '357'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (80, '358'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (80, '550'); "
            ' From 81 to 87 each value has codes of its own. 81, 85, 86 and 87 get one each, and
            ' 82, 83 and 84 get three each.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (81, '334'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (82, '706'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (82, '206'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (82, '521'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (83, '335'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (83, '735'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (83, '427'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (84, '724'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (84, '326'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (84, '824'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (85, '316'); "
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (86, '318'); "
            ' This is the last pair, and 87 is the highest FK_DisciplinaENES seeded. The batch
            ' covers 85 distinct values, 1 to 87 without 49 and 50, and no value receives the same
            ' code twice. Pairs appended after this line but before the ExecuteSQL call still join
            ' the same batch, because sql is only read there.
            sql &= "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) VALUES (87, '313'); "

            ' The pairs reach the database only here, in one ExecuteSQL call against the
            ' SubsonicProviderHelpers.Basico connection. If this call throws, the table created
            ' above remains, and the guard skips seeding on later runs.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sql, 0)

        End Sub

#End Region

    End Class

End Namespace
