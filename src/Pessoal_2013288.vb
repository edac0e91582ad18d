' Applies a one-time update to the staff database. It replaces the list of national holidays,
' raises pay values that fall below a new minimum, rewrites salary amounts and pay positions in
' the Escaloes grade table, adjusts base pay for teaching staff, and adds one missing grade row.
' Run hands off to the base class's MotherRun, and ChildRun holds the ordered steps; ChildRun
' first checks the Versao table and a school code and can stop before changing anything. Most
' helpers select the matching rows, write an audit row to D_LOG tagged with _LogVersao, and only
' then update by primary key, so the log keeps the prior value. Filters that skip rows already at
' the target value let most steps repeat without adding new log rows.
Namespace LorroTix

    Friend Class Pessoal_2013288
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Label written as both CreatedBy and ModifiedBy in every D_LOG row this class inserts,
        ''' and also passed to each CriaFeriado call, so all audit rows from this update carry the
        ''' same tag.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.288"

        ''' <summary>
        ''' Reports through IUpdateBD that this update targets the Pessoal database, matching the
        ''' Pessoal connection named in the SQL calls below.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' Fixed creation timestamp exposed through IUpdateBD; it is a constant and is not the time
        ''' the update actually runs.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 12, 29, 16, 15, 0)
            End Get
        End Property

        ''' <summary>
        ''' Version string that ChildRun looks up in the Versao table; changing it makes the
        ''' early-exit check look for a different row.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.288"
        End Function

        ''' <summary>
        ''' Entry point from IUpdateBD; it passes the school key to the base class's MotherRun and
        ''' does no work itself. No code in this class reads pkEscola.
        ''' </summary>
        Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Runs the update steps in a fixed order. Both guards return before any write, so a
        ''' skipped run leaves the database untouched.
        ''' </summary>
        Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
            ' Stops when Versao already has a row whose Ver equals Version(). This class's code
            ' inserts no Versao row, so whatever writes that row decides whether reruns go ahead.
            Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dtVersao As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            If (dtVersao.Rows.Count > 0) Then Return
            ' Reads the distinct NC values from Escola and checks only the first row. With no rows
            ' the check is skipped and the update continues; the "0" passed to Try is the fallback
            ' value when NC cannot be read.
            sql = "SELECT NC FROM Escola GROUP BY NC"
            dtVersao = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            If (dtVersao.Rows.Count > 0) Then
                Dim NC As String = InovarMais.Core.Extensions.Data.DataRows.Try(dtVersao.Rows(0), "NC", "0")
                If (NC = "600063500") Then Return 'ESCOLA SEM RMN
            End If
            ' Deletes the year's holidays whose FeriadoMunicipal is null or 0 and keeps the
            ' municipal ones, so the CriaFeriado calls below rebuild only the national list.
            sql = "DELETE FROM " & DALPESSOAL.Tables.TabFeriado & " WHERE (" & DALPESSOAL.TabFeriado.AnoCivilColumn.QualifiedName & " = " & 2023 & ") AND (ISNULL(" & DALPESSOAL.TabFeriado.FeriadoMunicipalColumn.QualifiedName & ",0) = 0)"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            ' Thirteen national holidays follow. The numeric arguments after each name are passed
            ' through unchanged, and their meaning is defined by CriaFeriado.
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 4, 7).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 4, 9).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 6, 8).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2023, New Date(2023, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

            ' Lifts the minimum pay from 705.0 to 761.58 before the grade updates below. The later
            ' ASSISTENTE OPERACIONAL escalões 1 to 5 are also set to 761.58, so the two steps
            ' agree.
            UpdateSalarioMinimo(705.0, 761.58)

            ' Updates teacher grades matched by Indice within the GrupoEscalao whose IDCategoria
            ' is -10, rather than by category name. The call for Indice 167 changes the grade
            ' table, while the UpdateVencimentoBaseDocente call for 167 changes individual staff
            ' rows.
            UpdateValoresTabelaEscaloes_D(167, -10, 1589.01)
            UpdateValoresTabelaEscaloes_D(188, -10, 1782.27)
            UpdateValoresTabelaEscaloes_D(205, -10, 1938.72)
            UpdateValoresTabelaEscaloes_D(218, -10, 2058.36)
            UpdateValoresTabelaEscaloes_D(235, -10, 2214.81)
            UpdateValoresTabelaEscaloes_D(245, -10, 2306.83)
            UpdateValoresTabelaEscaloes_D(272, -10, 2555.32)
            UpdateValoresTabelaEscaloes_D(223, -10, 2104.37)
            UpdateValoresTabelaEscaloes_D(299, -10, 2806.72)
            UpdateValoresTabelaEscaloes_D(340, -10, 3191.59)
            UpdateValoresTabelaEscaloes_D(370, -10, 3473.19)

            ' Sets RemuneracaoTransitoria for active teaching staff at each listed Indice. The
            ' value for 167 matches the grade-table value set above.
            UpdateVencimentoBaseDocente(167, 1589.01)
            UpdateVencimentoBaseDocente(151, 1441.76)
            UpdateVencimentoBaseDocente(126, 1244.68)
            UpdateVencimentoBaseDocente(112, 1082.84)
            UpdateVencimentoBaseDocente(89, 871.18)

            ' Name-based updates: each call matches CategoriaProfissional.CATEGORIA exactly, so
            ' the strings must equal the stored names, accents and spacing included. A mismatch
            ' updates nothing and raises no error.
            UpdateValoresTabelaEscaloes("8", "ENCARREGADO OPERACIONAL", 899.77)
            UpdateValoresTabelaEscaloes("9", "ENCARREGADO OPERACIONAL", 955.37)
            UpdateValoresTabelaEscaloes("10", "ENCARREGADO OPERACIONAL", 1007.49)
            UpdateValoresTabelaEscaloes("11", "ENCARREGADO OPERACIONAL", 1059.59)
            UpdateValoresTabelaEscaloes("12", "ENCARREGADO OPERACIONAL", 1111.72)
            UpdateValoresTabelaEscaloes("13", "ENCARREGADO OPERACIONAL", 1163.82)
            UpdateValoresTabelaEscaloes("14", "ENCARREGADO OPERACIONAL", 1215.93)

            UpdateValoresTabelaEscaloes("1", "ASSISTENTE OPERACIONAL", 761.58)
            UpdateValoresTabelaEscaloes("2", "ASSISTENTE OPERACIONAL", 761.58)
            UpdateValoresTabelaEscaloes("3", "ASSISTENTE OPERACIONAL", 761.58)
            UpdateValoresTabelaEscaloes("4", "ASSISTENTE OPERACIONAL", 761.58)
            UpdateValoresTabelaEscaloes("5", "ASSISTENTE OPERACIONAL", 761.58)
            UpdateValoresTabelaEscaloes("6", "ASSISTENTE OPERACIONAL", 809.13)
            UpdateValoresTabelaEscaloes("7", "ASSISTENTE OPERACIONAL", 861.23)
            UpdateValoresTabelaEscaloes("8", "ASSISTENTE OPERACIONAL", 899.77)
            UpdateValoresTabelaEscaloes("9", "ASSISTENTE OPERACIONAL", 955.37)
            UpdateValoresTabelaEscaloes("10", "ASSISTENTE OPERACIONAL", 1007.49)
            UpdateValoresTabelaEscaloes("11", "ASSISTENTE OPERACIONAL", 1059.59)
            UpdateValoresTabelaEscaloes("12", "ASSISTENTE OPERACIONAL", 1111.72)

            ' The four-argument overload renames escalão 14 to 15 and sets 1268.04 in one step.
            ' The next call for "15" then skips those renamed rows, because their Vencimento
            ' already equals 1268.04, and only updates older 15 rows that hold another value.
            ' Swapping the two calls would update the old 15 rows first and then rename the 14
            ' rows.
            UpdateValoresTabelaEscaloes("14", "15", "COORDENADOR TÉCNICO", 1268.04)
            UpdateValoresTabelaEscaloes("15", "COORDENADOR TÉCNICO", 1268.04)
            UpdateValoresTabelaEscaloes("17", "COORDENADOR TÉCNICO", 1372.27)

            UpdateValoresTabelaEscaloes("20", "COORDENADOR TÉCNICO", 1528.59)
            UpdateValoresTabelaEscaloes("22", "COORDENADOR TÉCNICO", 1632.82)
            UpdateValoresTabelaEscaloes("23", "COORDENADOR TÉCNICO", 1684.93)
            UpdateValoresTabelaEscaloes("24", "COORDENADOR TÉCNICO", 1737.04)


            ' Numbers ASSISTENTE TÉCNICO escalões 6 through 17 as positions 0 through 11, that is
            ' position = escalão − 6. The escalão 18 inserted below continues the sequence with
            ' position 12.
            UpdatePosRemunTabelaEscaloes("6", "ASSISTENTE TÉCNICO", 0)
            UpdatePosRemunTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 1)
            UpdatePosRemunTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 2)
            UpdatePosRemunTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 3)
            UpdatePosRemunTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 4)
            UpdatePosRemunTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 5)
            UpdatePosRemunTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 6)
            UpdatePosRemunTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 7)
            UpdatePosRemunTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 8)
            UpdatePosRemunTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 9)
            UpdatePosRemunTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 10)
            UpdatePosRemunTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 11)

            ' Escalões 5 and 7 both receive 861.23. Escalão 6 gets a position above but no new
            ' value here.
            UpdateValoresTabelaEscaloes("5", "ASSISTENTE TÉCNICO", 861.23)
            UpdateValoresTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 861.23)
            UpdateValoresTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 899.77)
            UpdateValoresTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 955.37)
            UpdateValoresTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 1007.49)
            UpdateValoresTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 1059.59)
            UpdateValoresTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 1111.72)
            UpdateValoresTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 1163.82)
            UpdateValoresTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 1215.93)
            UpdateValoresTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 1268.04)
            UpdateValoresTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 1320.15)
            UpdateValoresTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 1372.27)

            ' Adds escalão 18 (Indice 380, position 12, value 1424.38) only when no row with that
            ' category, escalão and Indice exists, so a rerun inserts nothing.
            InsertTabelaEscaloes("18", "ASSISTENTE TÉCNICO", 380, 12, 1424.38)


            ' The plain category and its (SUBSTITUIÇÃO) variant get the same seven values. They
            ' are separate CATEGORIA names, so each needs its own calls.
            UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1337.53)
            UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1407.01)
            UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1511.23)
            UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1667.56)
            UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1719.66)
            UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1789.15)
            UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1910.75)

            UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1337.53)
            UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1407.01)
            UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1511.23)
            UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1667.56)
            UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1719.66)
            UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1789.15)
            UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1910.75)

            ' Each pair renames an odd escalão to the next even one and sets the new value. For
            ' 11→12 and 15→16, a follow-up call updates rows already numbered 12 or 16 and skips
            ' the renamed ones, which already hold the target. The other pairs have no follow-up,
            ' so rows already at the target escalão keep their old value.
            UpdateValoresTabelaEscaloes("11", "12", "TÉCNICO SUPERIOR", 1111.72)
            UpdateValoresTabelaEscaloes("12", "TÉCNICO SUPERIOR", 1111.72)
            UpdateValoresTabelaEscaloes("15", "16", "TÉCNICO SUPERIOR", 1320.15)
            UpdateValoresTabelaEscaloes("16", "TÉCNICO SUPERIOR", 1320.15)
            UpdateValoresTabelaEscaloes("19", "20", "TÉCNICO SUPERIOR", 1528.59)
            UpdateValoresTabelaEscaloes("23", "24", "TÉCNICO SUPERIOR", 1737.04)
            UpdateValoresTabelaEscaloes("27", "28", "TÉCNICO SUPERIOR", 1945.49)

            UpdateValoresTabelaEscaloes("31", "32", "TÉCNICO SUPERIOR", 2153.94)
            UpdateValoresTabelaEscaloes("35", "36", "TÉCNICO SUPERIOR", 2362.37)
            UpdateValoresTabelaEscaloes("39", "40", "TÉCNICO SUPERIOR", 2570.82)
            UpdateValoresTabelaEscaloes("42", "43", "TÉCNICO SUPERIOR", 2728.55)
            UpdateValoresTabelaEscaloes("45", "46", "TÉCNICO SUPERIOR", 2888.01)
            UpdateValoresTabelaEscaloes("48", "49", "TÉCNICO SUPERIOR", 3047.47)
            UpdateValoresTabelaEscaloes("51", "52", "TÉCNICO SUPERIOR", 3206.92)
            UpdateValoresTabelaEscaloes("54", "55", "TÉCNICO SUPERIOR", 3366.39)
            UpdateValoresTabelaEscaloes("57", "58", "TÉCNICO SUPERIOR", 3525.85)

        End Sub

        ''' <summary>
        ''' Two-phase minimum-pay raise. Phase one picks active staff (Activo &lt;&gt; 0) whose
        ''' RemuneracaoTransitoria is above 0 but below ValorNovo, logs them all in one D_LOG row
        ''' and lifts them to ValorNovo: 705 and 740 become 761.58, while 0 and 800 stay as they
        ''' are. Phase two rewrites grade rows whose Vencimento equals ValorAntigo. Each select runs
        ''' before its update, so the log holds the old values. A rerun finds no staff below the new
        ''' value and no grade rows at the old value, so nothing is logged twice.
        ''' </summary>
        Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double)
            ' Replace turns the culture-formatted Double into SQL with a dot decimal. Where the
            ' current culture uses a comma, 761.58 first becomes "761,58" and then "761.58".
            Dim sql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
            Dim dtPessoal As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            ' Builds one string of "PK:n, Remun:x;" entries, one per matched row. An empty string
            ' means nothing matched and no log row is written; the update below still runs, with
            ' the same filter.
            Dim txtCriteria As String = ""
            For Each r As DataRow In dtPessoal.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(r, "PK_Pessoal", 0)
                Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(r, "RemuneracaoTransitoria", 0.0)
                txtCriteria &= "PK:" & PK & ", Remun:" & Remun & ";"
            Next

            If Trim(txtCriteria) <> "" Then
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & txtCriteria & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            End If
            ' Uses the same filter as the select above, so the rows changed are the rows just
            ' logged.
            sql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            txtCriteria = ""
            ' Compares a Double for exact equality: only grade rows stored as exactly ValorAntigo
            ' match. A stored 705.00 matches 705.0, but a nearby value such as 704.99 is left
            ' alone.
            sql = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
            dtPessoal = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            For Each r As DataRow In dtPessoal.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(r, "PK_Escaloes", 0)
                Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(r, "Vencimento", 0.0)
                txtCriteria &= "PK:" & PK & ", Remun:" & Remun & ";"
            Next

            If Trim(txtCriteria) <> "" Then
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & txtCriteria & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            End If
            sql = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        End Sub

        ''' <summary>
        ''' Sets a new Vencimento on the grade rows of a named category and escalão, found by
        ''' joining Escaloes, GrupoEscalao and CategoriaProfissional. Rows already at NovoValor are
        ''' filtered out, so repeated calls add no log rows, and with no matches the method returns
        ''' at once. Each changed row gets its own D_LOG entry with the old and new amounts, written
        ''' before the update by primary key.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes(Escalao As String, CategoriaProf As String, NovoValor As Double)
            Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            sql &= "FROM Escaloes INNER JOIN "
            sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            sql &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
            Dim dtEscaloes As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            If dtEscaloes.Rows.Count = 0 Then Return
            For Each row As DataRow In dtEscaloes.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(row, "PK_Escaloes", 0)
                Dim vencimento As Double = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Vencimento", 0.0)
                ' Example: for PK 42 moving from 880 to 899.77 at escalão 8, the text reads
                ' "Atualizou PK:42; Categoria:…; Escalao:8; De:880; Para:899.77".
                Dim Registo As String = "Atualizou PK:" & PK & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & Replace(vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO TABELA ESCALOES ND 2023', '" & Registo & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

                sql = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PK & ") "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub

        ''' <summary>
        ''' Works like the three-argument overload, but it matches on EscalaoAntigo and writes both
        ''' NovoEscalao and NovoValor, so one call renames and reprices each row. The log records
        ''' only the old escalão. Because the filter excludes rows already at NovoValor, a rerun
        ''' skips renamed rows. A row at EscalaoAntigo that already holds NovoValor is therefore
        ''' neither renamed nor logged.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes(EscalaoAntigo As String, NovoEscalao As String, CategoriaProf As String, NovoValor As Double)
            Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            sql &= "FROM Escaloes INNER JOIN "
            sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            sql &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & EscalaoAntigo & "') AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
            Dim dtEscaloes As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            If dtEscaloes.Rows.Count = 0 Then Return
            For Each row As DataRow In dtEscaloes.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(row, "PK_Escaloes", 0)
                Dim vencimento As Double = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Vencimento", 0.0)
                Dim Registo As String = "Atualizou PK:" & PK & "; Categoria:" & CategoriaProf & "; Escalao:" & EscalaoAntigo & "; De:" & Replace(vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO TABELA ESCALOES ND 2023', '" & Registo & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

                sql = "UPDATE Escaloes SET Escalao = '" & NovoEscalao & "', Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PK & ") "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub

        ''' <summary>
        ''' Sets PosicaoRemuneratoria on every grade row of a named category and escalão. Unlike the
        ''' other helpers, it passes the select's values as parameters, writes no D_LOG entry, and
        ''' does not skip rows already at the target, so each call rewrites all matches.
        ''' </summary>
        Private Sub UpdatePosRemunTabelaEscaloes(Escalao As String, CategoriaProf As String, PosicaoRemu As Integer)
            Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            sql &= "FROM Escaloes INNER JOIN "
            sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            sql &= "WHERE (CategoriaProfissional.CATEGORIA = @CategoriaProf) AND (Escaloes.Escalao = @Escalao) "
            Dim dtEscaloes As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter(Of String)("CategoriaProf", CategoriaProf), InovarMais.Core.SQL.Parameter(Of String)("Escalao", Escalao))

            If dtEscaloes.Rows.Count = 0 Then Return
            For Each row As DataRow In dtEscaloes.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(row, "PK_Escaloes", 0)
                sql = "UPDATE Escaloes SET PosicaoRemuneratoria = '" & PosicaoRemu & "' WHERE (PK_Escaloes = " & PK & ") "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub

        ''' <summary>
        ''' Inserts one grade row when no row with the same category, escalão and Indice exists.
        ''' Anos and Adicional are set to 0. If the category has no GrupoEscalao, nothing is
        ''' inserted. The insert writes no D_LOG entry.
        ''' </summary>
        Private Sub InsertTabelaEscaloes(Escalao As String, CategoriaProf As String, Indice As Integer, PosicaoRemuneratoria As Integer, NovoValor As Double)
            Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            sql &= "FROM Escaloes INNER JOIN "
            sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            sql &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Indice = " & Indice & ") "
            Dim dtEscaloes As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            If dtEscaloes.Rows.Count <> 0 Then Return
            sql = "SELECT GrupoEscalao.PK_GrupoEscalao "
            sql &= "FROM GrupoEscalao INNER JOIN "
            sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            sql &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') "
            dtEscaloes = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            ' When a category has several groups, Rows(0) takes whichever row the query returns
            ' first, because the select has no ORDER BY.
            If dtEscaloes.Rows.Count > 0 Then
                sql = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria) "
                sql &= "VALUES (" & InovarMais.Core.Extensions.Data.DataRows.Try(dtEscaloes.Rows(0), "PK_GrupoEscalao", 0) & ", '" & Escalao & "', " & Indice & ", 0,  " & Replace(NovoValor, ",", ".") & ", 0, " & PosicaoRemuneratoria & ") "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Grade update keyed by GrupoEscalao.IDCategoria and Indice instead of category name and
        ''' escalão, so it reaches rows whatever their CATEGORIA text. Like the name-based helper,
        ''' it skips rows already at NovoValor and logs each change before updating by PK. Its
        ''' TipoLOG uses D in place of ND, which keeps these entries apart from the name-based ones.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double)
            Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            sql &= "FROM Escaloes INNER JOIN "
            sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
            sql &= "WHERE (GrupoEscalao.IDCategoria = " & IDCategoria & ") AND (Escaloes.Indice = " & Indice & ") AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
            Dim dtEscaloes As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            If dtEscaloes.Rows.Count = 0 Then Return
            For Each row As DataRow In dtEscaloes.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(row, "PK_Escaloes", 0)
                Dim vencimento As Double = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Vencimento", 0.0)
                Dim Registo As String = "Atualizou PK:" & PK & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO TABELA ESCALOES D 2023', '" & Registo & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

                sql = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PK & ") "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub

        ''' <summary>
        ''' Sets RemuneracaoTransitoria to VencBase for active teaching staff (Docente = 'S') with
        ''' the given Indice and a positive current value. Unlike the minimum-pay update, it does
        ''' not skip rows already at VencBase, so each run logs and rewrites every match. One D_LOG
        ''' row is written per person, before that person's update.
        ''' </summary>
        Private Sub UpdateVencimentoBaseDocente(Indice As Integer, VencBase As Double)
            Dim sql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (Indice = " & Indice & ") AND (Activo <> 0) AND (Docente = 'S') "
            Dim dtPessoal As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            For Each r As DataRow In dtPessoal.Rows
                Dim PK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(r, "PK_Pessoal", 0)
                Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(r, "RemuneracaoTransitoria", 0.0)
                Dim txtCriteria As String = "PK:" & PK & ", Remun:" & Remun & ""
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' TipoLOG embeds Indice and VencBase. For Indice 167 with 1589.01 it reads
                ' "ATUALIZACAO VENC BASE CONTRATADOS 167 - 1589.01 DOCENTES" when the culture uses
                ' a dot decimal.
                sql &= "VALUES (" & 2023 & ", 'ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " DOCENTES', '" & txtCriteria & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

                sql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(VencBase, ",", ".") & " WHERE (PK_Pessoal = " & PK & ")"
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub


    End Class

End Namespace
