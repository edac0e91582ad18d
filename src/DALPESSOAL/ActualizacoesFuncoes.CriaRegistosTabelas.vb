' Seeds and adjusts reference tables in the Pessoal database. Each routine builds literal SQL text
' and passes it to ExecuteSQL along with the Pessoal connection setting. The routines take no
' parameters, read no results and do not check for existing rows before inserting. Only the
' RubricasDescontaDescontos routine depends on data already in the database, namely the current
' TabelaRubricas content. Several routines join many INSERT statements with semicolons into one
' batch per call, so one ExecuteSQL call carries a whole table or a whole year. Every inserted row
' gets CreatedOn and ModifiedOn from the database server's GETDATE() at execution time.
Imports LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers

Namespace LorroTix.DALPESSOAL

    Partial Public Class ActualizacoesFuncoes

        ''' <summary>
        ''' Derives one RubricasDescontaDescontos row for school 1 from each TabelaRubricas row
        ''' whose Entidade is 0. PK_TabelaRubrica is copied into FK_Rubrica, and IRS, CGA, SegSocial
        ''' and ADSE are all set to 0. It runs as a single INSERT ... SELECT, so the number of rows
        ''' added equals the number of matching rubricas at that moment. If no rubrica matches,
        ''' nothing is inserted.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaRubricasDescontaDescontos()
            Dim _sql As String = ""

            _sql = "INSERT INTO RubricasDescontaDescontos (FK_Escola, FK_Rubrica, IRS, CGA, SegSocial, ADSE, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' INSERT ... SELECT maps columns by position to the list above, so the aliases are for
            ' reading only and the SELECT order must match that list. The alias written as "0
            ' ADSE" without AS is still a valid column alias in SQL Server.
            _sql += "SELECT 1 AS FK_Escola, PK_TabelaRubrica AS FK_Rubrica, 0 AS IRS, 0 AS CGA, 0 AS SegSocial, 0 ADSE, GETDATE() AS CreatedOn, 'INOVAR-TRUNCATURA' AS CreatedBy, GETDATE() AS ModifiedOn, 'INOVAR-TRUNCATURA' AS ModifiedBy "
            ' Each fragment ends with a space so the concatenated text keeps keywords apart, for
            ' example "ModifiedBy FROM" rather than "ModifiedByFROM".
            _sql += "FROM TabelaRubricas WHERE (Entidade = 0) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)
        End Sub

        ''' <summary>
        ''' Inserts one row per civil year from 2004 to 2010 for school 1. All seven statements
        ''' travel as one semicolon-separated batch in a single ExecuteSQL call.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaDadosGeraisVencimentos()
            Dim _sql As String = ""

            ' The eight Coef_ columns have the same values in every year: 1.25, 1.5, 1.56 and
            ' 1.875 for the D columns, and 1.25, 1.5, 1.6 and 1.9 for the ND columns.
            ' HorarioDocente is 0 throughout. Only AnoCivil, SubsidioRefeicao, the two Indice100
            ' columns, Indice100HorasExtras, ValorAbonoFalhas and FamiliasMonoparentais change
            ' from year to year.
            _sql = "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2004, 3.7, 822.07, 310.33, 0, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2005, 3.83, 840.16, 317.16, 0, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2006, 3.95, 852.76, 321.92, 0, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2007, 4.03, 865.55, 326.75, 0, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' From 2008 onward FamiliasMonoparentais becomes 20 instead of 0, and
            ' Indice100HorasExtras is non-zero for the first time (2.1).
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, 4.11, 883.73, 333.61, 2.1, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 20, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' For 2009, Indice100HorasExtras becomes 882.68, a different order of magnitude from
            ' the 2.1 of the year before.
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2009, 4.27, 909.36, 343.28, 882.68, 0, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 20, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' The 2010 row repeats every 2009 value except ValorAbonoFalhas, which becomes 2.84.
            ' This is the last statement of the batch, so it carries no trailing semicolon.
            _sql += "INSERT INTO TabelaDadosGeraisVencimentos (FK_Escola, AnoCivil, SubsidioRefeicao, Indice100Docentes, Indice100NDocentes, Indice100HorasExtras, ValorAbonoFalhas, Coef_D_1Diurno, Coef_D_2Diurno, Coef_D_1Noct, Coef_D_2Noct, Coef_ND_1Diurno, Coef_ND_2Diurno, Coef_ND_1Noct, Coef_ND_2Noct, HorarioDocente, FamiliasMonoparentais, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2010, 4.27, 909.36, 343.28, 882.68, 2.84, 1.25, 1.5, 1.56, 1.875, 1.25, 1.5, 1.6, 1.9, 0, 20, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ' Because the whole batch goes in one call, changing any single year means editing
            ' only its VALUES list in the string above.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)
        End Sub

        ''' <summary>
        ''' Inserts four age brackets for school 1 for each civil year from 2004 to 2010. Each year
        ''' is built as its own four-statement batch and sent in its own ExecuteSQL call, so seven
        ''' calls run in ascending year order.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaBonificacoesDeficiencia()
            Dim _sql As String = ""

            ' The bracket limits and descriptions are identical in every year; only AnoCivil and
            ' Valor change. Within a year, Valor rises with each older bracket, for example 51.06,
            ' 74.36, 99.55 and 149.55 in 2004.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2004, 0, 13, 'Até aos 14 anos', 51.06, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2004, 14, 17, 'Dos 14 aos 18 anos', 74.36, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2004, 18, 23, 'Dos 18 aos 24 anos', 99.55, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2004, 24, 150, 'Mais do que 24 anos', 149.55, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ' The next year's batch is started by assigning _sql with = rather than appending, so
            ' statements already sent are not sent again.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' In 2005 the 0–13 bracket value rises from 51.06 to 52.34, and the other brackets
            ' rise in the same direction.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2005, 0, 13, 'Até aos 14 anos', 52.34, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2005, 14, 17, 'Dos 14 aos 18 anos', 76.22, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2005, 18, 23, 'Dos 18 aos 24 anos', 102.04, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2005, 24, 150, 'Mais do que 24 anos', 155.53, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Year 2006 follows the same four-bracket pattern. The 105.1 below is the same value
            ' as 105.10.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2006, 0, 13, 'Até aos 14 anos', 53.91, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2006, 14, 17, 'Dos 14 aos 18 anos', 78.51, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2006, 18, 23, 'Dos 18 aos 24 anos', 105.1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2006, 24, 150, 'Mais do que 24 anos', 160.2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Year 2007 starts a new batch. The existing note below on bracket limits applies to
            ' every year.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2007, 0, 13, 'Até aos 14 anos', 55.88, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2007, 14, 17, 'Dos 14 aos 18 anos', 80.94, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ' In every year the third bracket starts at 18, so the brackets are 0–13, 14–17, 18–23 and
            ' 24–150. LimiteSuperior is the last age inside a bracket, one below the age named in
            ' Descricao, and 150 closes the bracket labelled "Mais do que 24 anos".
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2007, 18, 23, 'Dos 18 aos 24 anos', 108.36, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2007, 24, 150, 'Mais do que 24 anos', 165.17, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Year 2008 batch; its four values are 57.8, 84.14, 112.69 and 171.78.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, 0, 13, 'Até aos 14 anos', 57.8, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, 14, 17, 'Dos 14 aos 18 anos', 84.14, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, 18, 23, 'Dos 18 aos 24 anos', 112.69, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, 24, 150, 'Mais do que 24 anos', 171.78, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Year 2009 batch; its values are 59.48, 86.62, 115.96 and 176.76.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2009, 0, 13, 'Até aos 14 anos', 59.48, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2009, 14, 17, 'Dos 14 aos 18 anos', 86.62, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2009, 18, 23, 'Dos 18 aos 24 anos', 115.96, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2009, 24, 150, 'Mais do que 24 anos', 176.76, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' The 2010 batch repeats the 2009 values exactly in all four brackets; only AnoCivil
            ' differs.
            _sql = "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2010, 0, 13, 'Até aos 14 anos', 59.48, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2010, 14, 17, 'Dos 14 aos 18 anos', 86.62, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2010, 18, 23, 'Dos 18 aos 24 anos', 115.96, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            _sql += "INSERT INTO TabelaBonificacoesDeficiencia (FK_Escola, AnoCivil, LimiteInferior, LimiteSuperior, Descricao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2010, 24, 150, 'Mais do que 24 anos', 176.76, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "
            ' This is the seventh and last call; it writes the 2010 brackets.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

        End Sub

        ''' <summary>
        ''' For every year from 2000 through Now.Year on the running machine's clock, inserts
        ''' fourteen grade rows. The seven grades from Não Satisfaz to Excelente are inserted once
        ''' with Docente = 1 and once with Docente = 0. The number of batches therefore grows with
        ''' the year in which this runs.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaAvaliacaoDesempenho()
            Dim _sql As String = ""

            ' Now.Year is read once when the loop starts, so the upper bound is fixed for the
            ' whole run.
            For i As Integer = 2000 To Now.Year
                ' The integer year is turned into its four-character text, and characters 3–4 give
                ' the two-digit year, which is then incremented. For example, i = 2009 gives "09",
                ' then 9, then 10; i = 2000 gives "00", then 0, then 1.
                Dim _nextYear As Integer = CInt(Mid(i, 3, 2)) + 1
                ' Builds the school-year label "YYYY/NN". A value under 10 gets a leading "0", so
                ' 2000 gives "2000/01". A value of 100 is replaced by "00", so 2099 gives
                ' "2099/00". IIf returns Object, which is why each branch is wrapped in CStr
                ' before concatenation.
                Dim _anoLectivo As String = i & "/" & CStr(IIf(_nextYear < 10, "0", "")) & CStr(IIf(_nextYear > 99, "00", _nextYear))

                ' Year and label are spliced into the text rather than passed as parameters. The
                ' label sits inside single quotes, while AnoCivil is an unquoted number.
                _sql = "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Não Satisfaz', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Insuficiente', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Satisfaz', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Regular', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Bom', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Muito Bom', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 1, 'Excelente', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "

                ' The same seven grades repeat in the same order, now with Docente = 0.
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Não Satisfaz', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Insuficiente', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Satisfaz', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Regular', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Bom', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Muito Bom', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                ' This is the last statement of the year's batch, so it has no trailing semicolon.
                _sql &= "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & i & ", '" & _anoLectivo & "', 0, 'Excelente', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

                ' Each year's fourteen rows are sent together in one call. The next pass of the
                ' loop reassigns _sql with = so the previous year's statements are not resent.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)
            Next


        End Sub

        ''' <summary>
        ''' Sets the Abreviatura text on ME_Acessos rows with primary keys 1 to 11, using one UPDATE
        ''' and one ExecuteSQL call per key. Rows are matched only by PK_MEAcessos, so an UPDATE
        ''' whose key matches no row changes nothing. Running the routine again writes the same
        ''' values, so repeating it adds nothing.
        ''' </summary>
        Public Shared Sub CriaAbreviaturaVinculos()
            Dim _sql As String = ""

            ' Each statement is executed before _sql is overwritten with the next, so the eleven
            ' updates run separately in key order.
            _sql = "UPDATE ME_Acessos SET Abreviatura = 'QND' WHERE (PK_MEAcessos = 1) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'QNP' WHERE (PK_MEAcessos = 2) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'CTI' WHERE (PK_MEAcessos = 3) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'CTC' WHERE (PK_MEAcessos = 4) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' At five characters, 'OUTRO' is the longest abbreviation written here. The others are
            ' three or four characters, so the Abreviatura column must hold at least five.
            _sql = "UPDATE ME_Acessos SET Abreviatura = 'OUTRO' WHERE (PK_MEAcessos = 5) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Keys 6 and 7 receive four-character values, 'LIMP' and 'PENS'.
            _sql = "UPDATE ME_Acessos SET Abreviatura = 'LIMP' WHERE (PK_MEAcessos = 6) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'PENS' WHERE (PK_MEAcessos = 7) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'CTR' WHERE (PK_MEAcessos = 8) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'QRE' WHERE (PK_MEAcessos = 9) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            _sql = "UPDATE ME_Acessos SET Abreviatura = 'CPS' WHERE (PK_MEAcessos = 10) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

            ' Key 11 is the highest key touched. Rows with other keys keep whatever Abreviatura
            ' they already have.
            _sql = "UPDATE ME_Acessos SET Abreviatura = 'QNT' WHERE (PK_MEAcessos = 11) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sql)

        End Sub

    End Class

End Namespace
