Imports InovarMais.Core
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

  ''' <summary>
  ''' Upgrade step that adds the basic-education national exam subject codes to c_disciplinaenes.
  ''' Every row is appended to one SQL batch string that is sent once at the end, so nothing reaches
  ''' the database until all the lines below have run. The statements do not check for existing
  ''' rows, so whether a second run adds duplicates depends on the table's constraints, not on this
  ''' method.
  ''' </summary>
  Private Sub Actualiza_2013_07_09_12_00_00()
    ' cmd holds no text until the first fragment below, which assigns with = while every later row
    ' appends with +=. That first assignment has to stay first, because anything appended to cmd
    ' before it would be overwritten and never sent. The finished string holds 104 INSERT
    ' statements in all.
    Dim cmd As String
    ' Each fragment ends with ";", so the joined text stays a series of separate INSERT
    ' statements, and any row added must keep that terminator. GETDATE() is evaluated by the
    ' database server, so CreatedOn and ModifiedOn carry the server clock rather than the
    ' client's, and 'INOVAR+' is stamped as both creator and modifier. FK_GrupoOpcaoDisciplinar is
    ' written as the literal 0, not NULL, on every row without a group value, so lookups on that
    ' column will meet 0 for these rows.
    cmd = "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N048', 20, 0, 8, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+')  ;"
    ' Every row lists the same eight columns in the same order, so the values must follow that
    ' order: code, subject, option group, subject type, then the timestamp and user pairs. A row
    ' with a dropped or swapped value would either break its statement or could put a number into
    ' the wrong column.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N096', 185, 0, 8, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' The spacing before the closing semicolon varies from row to row, here none and in the rows
    ' above one or two. SQL ignores it, so the rows differ only in their values and not in the
    ' form of the statement.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N156', 211, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' The first five rows all carry option group 0 but mix subject types 8, 10 and 11, and N164 is
    ' the only one of them with type 10. Their subject ids 20, 185, 211, 215 and 168 are not in
    ' order, so rows are not sorted by subject in this part.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N164', 215, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' N186 closes the ungrouped rows that come before the grouped ones. It is the third of the
    ' first five to use type 8, after N048 and N096.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N186', 168, 0, 8, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' From here on a code can repeat, with one row for each option group it belongs to. For
    ' example, N301 for subject 15 gets one row with group 25 and another with group 26. Codigo
    ' alone therefore does not identify a row; code and option group together do.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N301', 15, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' The second N301 row differs from the first only in FK_GrupoOpcaoDisciplinar, which is 26
    ' instead of 25. A unique key on Codigo alone, or on Codigo with FK_Disciplina, would reject
    ' this row.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N301', 15, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' Codes N301 to N304 go with subjects 15, 16, 14 and 13 in that order. Each code is written
    ' once for group 25 and once for group 26, which gives eight rows for these four codes.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N302', 16, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' All grouped rows, from here through N334, use subject type 9, and no ungrouped row in this
    ' batch uses 9. A grouped row added with any other type would be the first of its kind here.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N302', 16, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N303', 14, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' Each pair keeps the order group 25 then group 26. Nothing depends on that order, since each
    ' INSERT stands alone in the batch.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N303', 14, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N304', 13, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N304 with group 26 ends the two-group set. From the next row on the group value is 43, and
    ' groups 25 and 26 are not used for N306 to N309.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N304', 13, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N306 to N309 use the same subjects as N301 to N304 (15, 16, 14, 13) but appear only with
    ' option group 43.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N306', 15, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' A query that filters on FK_Disciplina 16 and FK_GrupoOpcaoDisciplinar 43 finds N307 here,
    ' and also N312 and N332 further down. Group 43 therefore does not give one code per subject.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N307', 16, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N308', 14, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' These four single-group rows bring the grouped count to twelve so far: eight for N301 to
    ' N304 and four for N306 to N309.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N309', 13, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N311 to N314 and N331 to N334 each appear under all three groups 25, 26 and 43, which gives
    ' three rows per code, in the same subject order 15, 16, 14, 13 as above. Subject 15 is now
    ' linked to N301, N306, N311 and N331, so a lookup by FK_Disciplina can return several codes.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N311', 15, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N311 is the first code written for three groups. Its rows follow the order 25, 26, 43, and
    ' every three-group code after it uses the same order.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N311', 15, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N311', 15, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N312', 16, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' With three rows per code, N311 to N314 add twelve rows, and N331 to N334 add another twelve,
    ' for 24 in this run.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N312', 16, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N312', 16, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N313', 14, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N313', 14, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' For subject 14 under group 43 the batch ends up holding N308, N313 and N333. Adding one more
    ' code for the same subject and group would make four candidates for that pair.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N313', 14, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N314', 13, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N314', 13, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N314 with group 43 is the last of the N31x rows. The N33x codes that follow repeat the same
    ' subject and group layout with 20 added to the code number, so N311 becomes N331 and so on.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N314', 13, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N331', 15, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N331', 15, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' Once this row is in, subject 15 has nine rows from this batch: two for N301, one for N306,
    ' three for N311 and three for N331.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N331', 15, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N332', 16, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N332', 16, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' Once this row is in, subject 16 reaches the same count as subject 15: nine rows spread over
    ' N302, N307, N312 and N332.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N332', 16, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N333', 14, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N333', 14, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N333', 14, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N334', 13, 25, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N334', 13, 26, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N334 with group 43 closes the grouped rows. There are 36 of them in all, covering the four
    ' subjects 13 to 16 with nine rows each.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N334', 13, 43, 9, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' N046 returns to group 0 and is the only row with subject type 15. Its subject 12 lies
    ' outside both the grouped subjects 13 to 16 and the 220 to 280 range that follows.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N046', 12, 0, 15, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' From N244 onward the subject ids run consecutively from 220 to 280, one per row, so this
    ' step relies on those subjects being present before it runs.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N244', 220, 0, 8, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+') ;"
    ' Types in the 220 to 280 range are 8, 10, 11, 12, 13 and 14. The codes do not follow the
    ' subject order, as N113 for 221 and N038 for 222 show; the rows are ordered by subject id,
    ' not by code.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N113', 221, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N038', 222, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N228', 223, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N238', 224, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' Subject ids count up by one per row, so in this range a row's subject is 220 plus its
    ' position counted from N244 as 0. For N084 that gives 220 + 5 = 225. After the repeated N218
    ' the result is one less than this sum.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N084', 225, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N052', 226, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' N216 is the only type-13 row in the batch, and N094 on the next line is the only type-14
    ' row.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N216', 227, 0, 13, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N094', 228, 0, 14, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' N218 is written twice for subject 229, once with type 10 and once with type 11. The same
    ' code and subject can therefore also differ only by subject type.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N218', 229, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' This second N218 row is the one place in the 220 to 280 range where a subject id repeats, so
    ' that range has 62 rows for 61 subjects.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N218', 229, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' After the repeated N218, the one-row-per-subject order resumes at 230. From here to the end
    ' every row uses type 10, 11 or 12.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N134', 230, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N224', 231, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N236', 232, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N192', 233, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N066', 234, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N068', 235, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' Worked check of the position rule: N020 is at position 17 from N244, less one for the
    ' repeated N218, so its subject is 220 + 17 - 1 = 236.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N020', 236, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N182', 237, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N188', 238, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N072', 239, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N078', 240, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N108', 241, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' Every value in these rows is a plain literal with no quote characters inside. The text is
    ' sent exactly as written, so a new code containing a single quote would have to double it.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N240', 242, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N034', 243, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N194', 244, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N050', 245, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N062', 246, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' This row, like every row from N244 to the end, writes 0 for FK_GrupoOpcaoDisciplinar. Over
    ' the whole batch that makes 68 of the 104 rows.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N082', 247, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N226', 248, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N190', 249, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N004', 250, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N076', 251, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' The two GETDATE() calls in one statement give the same value on SQL Server, so CreatedOn and
    ' ModifiedOn match on each row. Each INSERT is a separate statement, though, so times may
    ' differ from row to row.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N074', 252, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N092', 253, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N246', 254, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N012', 255, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N006', 256, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N086', 257, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N064', 258, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' N136 is the last row before the one code with another prefix. Its subject 259 still fits the
    ' count: 220 plus 40 positions, less one for the repeated N218.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N136', 259, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' R105 is the only code in this list that does not start with "N", so code handling cannot
    ' rely on that prefix.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('R105', 260, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' R105 above still takes its place in the subject sequence at 260, so its prefix does not
    ' change how the row is stored, and N032 carries on with 261.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N032', 261, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N242', 262, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N176', 263, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N060', 264, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' Subjects 264 and 265 go to N060 and N058, with the codes in falling order, which again shows
    ' that code order and subject order are independent.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N058', 265, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N248', 266, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N178', 267, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N054', 268, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N056', 269, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' Every subject id is written out as a literal, so inserting a row in the middle of this range
    ' shifts nothing in the database. The position arithmetic above only helps to check the list
    ' by eye.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N043', 270, 0, 10, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N184', 271, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N028', 272, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N232', 273, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N070', 274, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N080', 275, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N142', 276, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N026', 277, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N234', 278, 0, 11, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N090', 279, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' N088 with subject 280 is the last row, and its semicolon is the final character of cmd, so
    ' the batch ends on a complete statement. A new row must be appended before the call below, or
    ' it will not be sent.
    cmd += "insert into c_disciplinaenes (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) values ('N088', 280, 0, 12, GETDATE(), 'INOVAR+', GETDATE(), 'INOVAR+');"
    ' The whole batch is handed over in a single call against the Basico provider. All values are
    ' literals in the text, so SQL.EmptyParam is passed for the parameters.
    SQL.X(SubsonicProviderHelpers.Basico, cmd, SQL.EmptyParam)
  End Sub


End Class
End Namespace
