Namespace LorroTix
    ''' <summary>
    ''' Applies the new salary values for teaching and non-teaching scales, updates the base pay of
    ''' contracted staff, then recalculates the career progression instalments. Every changed row is
    ''' written to D_LOG with its old value before it is overwritten.
    ''' </summary>
    Friend Class Pessoal_2013387
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Written as CreatedBy and ModifiedBy in every D_LOG row, and as ModifiedBy on each
        ''' corrected progression row, so rows changed by this step can be picked out by this text.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.387"

        ''' <summary>
        ''' Tells the update runner which database this step targets. ChildRun's own queries and
        ''' commands all go to the Pessoal database, through either the BdItem or the SubSonic
        ''' connection argument.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' A fixed timestamp. It never changes between runs, so it identifies this update step
        ''' rather than when it ran.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 2, 7, 11, 35, 0)
            End Get
        End Property

        ''' <summary>
        ''' This string is the value searched for in the Versao table at the start of ChildRun.
        ''' Changing it makes a database that already ran the step look as if it had not.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.387"
        End Function

        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            ' Passes pkEscola unchanged to the inherited MotherRun. No work is done here directly.
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' pkEscola is not used in the body, so every change applies to the whole database. The
        ''' order is: teaching escalões per category, contracted base pay, non-teaching escalões,
        ''' then progression instalments.
        ''' </summary>
        Public Overloads Overrides Sub ChildRun(ByVal pkEscola As Integer)
            ' A Versao row with this version already present means the update has run, so the
            ' whole step is skipped.
            Dim Sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dim dt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, Sql, InovarMais.Core.SQL.Parameter("Version", Version))
            ' The check only reads Versao. Nothing in this class inserts the version row, so
            ' skipping on a rerun depends on that row being written elsewhere.
            If dt.Rows.Count > 0 Then Return

            ' GROUP BY gives distinct NC values, but only the first row is compared. When it
            ' equals this value, nothing below runs for this database.
            Sql = "SELECT NC FROM Escola GROUP BY NC"
            dt = InovarMais.Core.SQL.Q(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then
                ' The value is compared as a string. A NULL or missing NC does not match, and the
                ' update goes ahead.
                If dt.Rows(0).Try("NC", "0") = "600063500" Then Return
            End If

            'Verifica novas categorias
            Sql = "select distinct idcategoria "
            Sql &= "from pessoal inner join PessoalEscaloes on PK_Pessoal = IDFuncionario inner join Escaloes on pk_escaloes=idescalao inner join grupoescalao on idgrupoescalao=pk_grupoescalao "
            ' Categories are taken only from active, non-deleted teachers (Docente 'S') whose
            ' escalão group has a negative idcategoria. NULL deleted counts as not deleted, and
            ' NULL Activo counts as inactive.
            Sql &= "where pessoal.docente = 'S' and isnull(pessoal.deleted,0) = 0 and isnull(pessoal.Activo,0) <> 0 and (idcategoria < 0)"
            dt = InovarMais.Core.SQL.Q(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

            ' With no matching categories, the loop body never runs and no teaching escalão
            ' changes. The base-pay and non-teaching updates below still run.
            For Each Row As DataRow In dt.Rows
                ' Each category found gets the same fourteen index/value pairs. An index with no
                ' escalão row in that category simply matches nothing.
                Dim IDCategoria As Integer = Row.Try("idcategoria", 0)
                ' These index/value pairs must match the UpdateVencimentoBase calls and the
                ' dictionary in UpdateProgressaoCarreira.
                Call UpdateValoresTabelaEscaloes_D(167, IDCategoria, 1714.11)
                Call UpdateValoresTabelaEscaloes_D(188, IDCategoria, 1910.67)
                Call UpdateValoresTabelaEscaloes_D(205, IDCategoria, 2073.43)
                Call UpdateValoresTabelaEscaloes_D(218, IDCategoria, 2197.89)
                Call UpdateValoresTabelaEscaloes_D(235, IDCategoria, 2360.65)
                Call UpdateValoresTabelaEscaloes_D(245, IDCategoria, 2456.38)
                Call UpdateValoresTabelaEscaloes_D(272, IDCategoria, 2715.45)
                Call UpdateValoresTabelaEscaloes_D(299, IDCategoria, 2982.61)
                Call UpdateValoresTabelaEscaloes_D(340, IDCategoria, 3391.6)
                Call UpdateValoresTabelaEscaloes_D(370, IDCategoria, 3690.84)

                ' These four lower indices are also applied to non-teaching contracted staff
                ' below. They are absent from the progression dictionary.
                Call UpdateValoresTabelaEscaloes_D(151, IDCategoria, 1565.39)
                Call UpdateValoresTabelaEscaloes_D(126, IDCategoria, 1333.01)
                Call UpdateValoresTabelaEscaloes_D(112, IDCategoria, 1202.88)
                Call UpdateValoresTabelaEscaloes_D(89, IDCategoria, 986.1)

            Next Row

            ' Unlike the escalão updates, these selections do not exclude rows already at the new
            ' value. A rerun logs and rewrites the same people again.
            Call UpdateVencimentoBase(167, 1714.11, "S")
            Call UpdateVencimentoBase(188, 1910.67, "S")
            Call UpdateVencimentoBase(205, 2073.43, "S")
            Call UpdateVencimentoBase(218, 2197.89, "S")
            Call UpdateVencimentoBase(235, 2360.65, "S")
            Call UpdateVencimentoBase(245, 2456.38, "S")
            Call UpdateVencimentoBase(272, 2715.45, "S")
            Call UpdateVencimentoBase(299, 2982.61, "S")
            Call UpdateVencimentoBase(340, 3391.6, "S")
            Call UpdateVencimentoBase(370, 3690.84, "S")
            Call UpdateVencimentoBase(151, 1565.39, "S")
            Call UpdateVencimentoBase(126, 1333.01, "S")
            Call UpdateVencimentoBase(112, 1202.88, "S")
            Call UpdateVencimentoBase(89, 986.1, "S")
            ' Non-teaching ("N") contracted staff are updated only for these four indices.
            Call UpdateVencimentoBase(151, 1565.39, "N")
            Call UpdateVencimentoBase(126, 1333.01, "N")
            Call UpdateVencimentoBase(112, 1202.88, "N")
            Call UpdateVencimentoBase(89, 986.1, "N")

            'ASSISTENTE OPERACIONAL
            Call UpdateValoresTabelaEscaloes("1", "ASSISTENTE OPERACIONAL", 878.41)
            ' Escalões 1 to 5 share one value. The escalão is passed as text because the query
            ' compares Escaloes.Escalao against a quoted literal.
            Call UpdateValoresTabelaEscaloes("2", "ASSISTENTE OPERACIONAL", 878.41)
            Call UpdateValoresTabelaEscaloes("3", "ASSISTENTE OPERACIONAL", 878.41)
            Call UpdateValoresTabelaEscaloes("4", "ASSISTENTE OPERACIONAL", 878.41)
            Call UpdateValoresTabelaEscaloes("5", "ASSISTENTE OPERACIONAL", 878.41)
            Call UpdateValoresTabelaEscaloes("6", "ASSISTENTE OPERACIONAL", 926.42)
            Call UpdateValoresTabelaEscaloes("7", "ASSISTENTE OPERACIONAL", 979.05)
            Call UpdateValoresTabelaEscaloes("8", "ASSISTENTE OPERACIONAL", 1017.98)
            Call UpdateValoresTabelaEscaloes("9", "ASSISTENTE OPERACIONAL", 1074.14)
            Call UpdateValoresTabelaEscaloes("10", "ASSISTENTE OPERACIONAL", 1126.77)
            Call UpdateValoresTabelaEscaloes("11", "ASSISTENTE OPERACIONAL", 1179.42)
            Call UpdateValoresTabelaEscaloes("12", "ASSISTENTE OPERACIONAL", 1232.04)

            'ENCARREGADO OPERACIONAL
            Call UpdateValoresTabelaEscaloes("8", "ENCARREGADO OPERACIONAL", 1017.98)
            ' Escalões 8 to 12 here use the same values as ASSISTENTE OPERACIONAL escalões 8 to
            ' 12.
            Call UpdateValoresTabelaEscaloes("9", "ENCARREGADO OPERACIONAL", 1074.14)
            Call UpdateValoresTabelaEscaloes("10", "ENCARREGADO OPERACIONAL", 1126.77)
            Call UpdateValoresTabelaEscaloes("11", "ENCARREGADO OPERACIONAL", 1179.42)
            Call UpdateValoresTabelaEscaloes("12", "ENCARREGADO OPERACIONAL", 1232.04)
            Call UpdateValoresTabelaEscaloes("13", "ENCARREGADO OPERACIONAL", 1284.67)
            Call UpdateValoresTabelaEscaloes("14", "ENCARREGADO OPERACIONAL", 1337.3)

            'ASSISTENTE TÉCNICO
            Call UpdateValoresTabelaEscaloes("5", "ASSISTENTE TÉCNICO", 979.05)
            ' Escalão 6 is not set for this category, and escalões 5 and 7 receive the same value,
            ' 979.05.
            Call UpdateValoresTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 979.05)
            Call UpdateValoresTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 1017.98)
            Call UpdateValoresTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 1074.14)
            Call UpdateValoresTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 1126.77)
            Call UpdateValoresTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 1179.42)
            Call UpdateValoresTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 1232.04)
            Call UpdateValoresTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 1284.67)
            Call UpdateValoresTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 1337.3)
            Call UpdateValoresTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 1389.93)
            Call UpdateValoresTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 1442.57)
            Call UpdateValoresTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 1495.2)
            Call UpdateValoresTabelaEscaloes("18", "ASSISTENTE TÉCNICO", 1547.83)

            'COORDENADOR TÉCNICO
            Call UpdateValoresTabelaEscaloes("15", "COORDENADOR TÉCNICO", 1389.93)
            ' Only the listed escalões are changed. Any others in this category keep their stored
            ' Vencimento.
            Call UpdateValoresTabelaEscaloes("17", "COORDENADOR TÉCNICO", 1495.2)
            Call UpdateValoresTabelaEscaloes("20", "COORDENADOR TÉCNICO", 1653.1)
            Call UpdateValoresTabelaEscaloes("22", "COORDENADOR TÉCNICO", 1758.36)
            Call UpdateValoresTabelaEscaloes("23", "COORDENADOR TÉCNICO", 1810.99)
            Call UpdateValoresTabelaEscaloes("24", "COORDENADOR TÉCNICO", 1863.62)

            'TÉCNICO SUPERIOR
            Call UpdateValoresTabelaEscaloes("12", "TÉCNICO SUPERIOR", 1442.57)
            ' Escalões 12 and 16 both receive 1442.57. The listed escalão numbers are not
            ' consecutive.
            Call UpdateValoresTabelaEscaloes("16", "TÉCNICO SUPERIOR", 1442.57)
            Call UpdateValoresTabelaEscaloes("20", "TÉCNICO SUPERIOR", 1653.1)
            Call UpdateValoresTabelaEscaloes("21", "TÉCNICO SUPERIOR", 1705.73)
            Call UpdateValoresTabelaEscaloes("24", "TÉCNICO SUPERIOR", 1863.62)
            Call UpdateValoresTabelaEscaloes("26", "TÉCNICO SUPERIOR", 1972.04)
            Call UpdateValoresTabelaEscaloes("28", "TÉCNICO SUPERIOR", 2080.47)
            Call UpdateValoresTabelaEscaloes("30", "TÉCNICO SUPERIOR", 2188.9)
            Call UpdateValoresTabelaEscaloes("32", "TÉCNICO SUPERIOR", 2297.32)
            Call UpdateValoresTabelaEscaloes("34", "TÉCNICO SUPERIOR", 2405.73)
            Call UpdateValoresTabelaEscaloes("36", "TÉCNICO SUPERIOR", 2514.15)
            Call UpdateValoresTabelaEscaloes("38", "TÉCNICO SUPERIOR", 2622.59)
            Call UpdateValoresTabelaEscaloes("40", "TÉCNICO SUPERIOR", 2731.93)
            Call UpdateValoresTabelaEscaloes("42", "TÉCNICO SUPERIOR", 2843.05)
            Call UpdateValoresTabelaEscaloes("43", "TÉCNICO SUPERIOR", 2899.55)
            Call UpdateValoresTabelaEscaloes("46", "TÉCNICO SUPERIOR", 3068.99)
            Call UpdateValoresTabelaEscaloes("49", "TÉCNICO SUPERIOR", 3238.44)
            Call UpdateValoresTabelaEscaloes("50", "TÉCNICO SUPERIOR", 3294.93)
            Call UpdateValoresTabelaEscaloes("52", "TÉCNICO SUPERIOR", 3407.89)
            Call UpdateValoresTabelaEscaloes("54", "TÉCNICO SUPERIOR", 3520.87)
            Call UpdateValoresTabelaEscaloes("55", "TÉCNICO SUPERIOR", 3577.34)
            Call UpdateValoresTabelaEscaloes("58", "TÉCNICO SUPERIOR", 3746.8)

            ' Category names must match CategoriaProfissional.CATEGORIA exactly, accents included.
            ' A name that matches nothing returns zero rows, and the method exits without logging.
            Call UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1460.12)
            Call UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1530.29)
            Call UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1635.55)
            Call UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1793.45)
            Call UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1846.07)
            Call UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1917.83)
            Call UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 2044.34)

            ' The substitution category gets the same seven values as the regular category above.
            ' Each is matched by its own full name.
            Call UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1460.12)
            Call UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1530.29)
            Call UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1635.55)
            Call UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1793.45)
            Call UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1846.07)
            Call UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1917.83)
            Call UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 2044.34)

            ' The progression recalculation uses its own index/value dictionary, not the Escaloes
            ' rows updated above.
            Call UpdateProgressaoCarreira()

        End Sub

        ''' <summary>
        ''' Updates every escalão with this Indice in the given category whose Vencimento differs
        ''' from NovoValor. Rows already at the new value are neither logged nor touched.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes_D(ByVal Indice As Integer, ByVal IDCategoria As Integer, ByVal NovoValor As Double)

            ' Rows are found by category id and index through the escalão group. Several escalões
            ' can share an index, and each one is logged and updated separately.
            Dim Sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            Sql += "FROM Escaloes INNER JOIN "
            Sql += "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
            ' Replace turns the culture-formatted Double into a SQL literal, e.g. "1714,11"
            ' becomes 1714.11.
            Sql += "WHERE (GrupoEscalao.IDCategoria = " & IDCategoria & ") AND (Escaloes.Indice = " & Indice & ") AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "

            Dim dtDados As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            ' Empty means either no such index in this category or every matching row is already
            ' at NovoValor.
            If dtDados.Rows.Count = 0 Then Return

            For Each Row As DataRow In dtDados.Rows
                Dim PKEscaloes As Integer = Row.Try("PK_Escaloes", 0)
                Dim ValorVencimentoDB As Double = Row.Try(Of Double)("Vencimento", 0)
                ' The De and Para values go through the same comma-to-dot Replace as the SQL. The
                ' log then reads like the stored numbers whatever the culture.
                Dim RegistoLO As String = "Atualizou PK:" & PKEscaloes & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(ValorVencimentoDB, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

                ' The log row goes in before the update and in a separate statement, so it holds
                ' the previous value even if the update then fails.
                Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' The TipoLOG text differs from the non-teaching variant ('ESCALOES ND'), so D_LOG
                ' entries from the two escalão methods can be told apart.
                Sql += "VALUES (2025, 'ATUALIZACAO TABELA ESCALOES D 2025', '" & RegistoLO & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                ' The insert and the following update are separate calls with no transaction in
                ' this code. Each row therefore produces one log entry, then one update.
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

                ' The update targets a single primary key, so only the row just logged changes.
                Sql = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PKEscaloes & ") "
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            Next Row

        End Sub

        ''' <summary>
        ''' Sets the base pay of active contracted staff with this index and teacher flag. Only rows
        ''' with a positive RemuneracaoTransitoria are chosen, and rows with a NULL Activo do not
        ''' match.
        ''' </summary>
        Private Sub UpdateVencimentoBase(ByVal Indice As Integer, ByVal VencBase As Double, ByVal TipoDocente As String)

            Dim Sql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria "
            Sql += "FROM Pessoal "
            ' Docente is matched against the literal passed in, 'S' or 'N'. Category and deleted
            ' state are not checked here, unlike the teaching category query.
            Sql += "WHERE (RemuneracaoTransitoria > 0) AND (Indice = " & Indice & ") AND (Activo <> 0) AND (Docente = '" & TipoDocente & "') "
            Dim dtDados As DataTable = InovarMais.Core.SQL.Q(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

            ' When no row matches, the loop does nothing and the method returns without logging.
            For Each Row As DataRow In dtDados.Rows
                Dim IDPessoal As Integer = Row.Try("PK_Pessoal", 0)
                Dim VencimentoBaseDB As Double = Row.Try(Of Double)("RemuneracaoTransitoria", 0)
                ' Keeps the previous pay so it can be restored from D_LOG. The TipoLOG text
                ' carries the index, new value and teacher flag.
                Dim RegistoLO As String = "PK:" & IDPessoal & ", Remun:" & VencimentoBaseDB & ""

                Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' VencBase and, on the line above, the previous pay are concatenated without the
                ' comma Replace. In a comma-decimal culture these log texts show, for example,
                ' 1714,11.
                Sql += "VALUES (2025, 'ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " (" & TipoDocente & ")', '" & RegistoLO & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

                ' Only RemuneracaoTransitoria is written. Indice and Activo stay as they were.
                Sql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(VencBase, ",", ".") & " WHERE (PK_Pessoal = " & IDPessoal & ")"
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            Next

        End Sub

        ''' <summary>
        ''' Non-teaching version: the target row is found by category name and escalão number
        ''' instead of by index.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes(ByVal Escalao As String, ByVal CategoriaProf As String, ByVal NovoValor As Double)

            Dim Sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            Sql += "FROM Escaloes INNER JOIN "
            Sql += "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            Sql += "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            ' The filter on Vencimento <> NovoValor makes reruns harmless: rows already at the
            ' value are neither logged nor updated.
            Sql += "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "

            Dim dtDados As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            ' Nothing is logged when no row needs changing.
            If dtDados.Rows.Count = 0 Then Return

            For Each Row As DataRow In dtDados.Rows
                Dim PKEscaloes As Integer = Row.Try("PK_Escaloes", 0)
                Dim ValorVencimentoDB As Double = Row.Try(Of Double)("Vencimento", 0)
                ' The log identifies the row by category name and escalão number rather than by
                ' index, matching how this method selects it.
                Dim RegistoLO As String = "Atualizou PK:" & PKEscaloes & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & Replace(ValorVencimentoDB, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

                Sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                Sql += "VALUES (2025, 'ATUALIZACAO TABELA ESCALOES ND 2025', '" & RegistoLO & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

                Sql = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & PKEscaloes & ") "
                ' Each update is keyed on the primary key read in this loop, so only the logged
                ' row changes.
                Call InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)
            Next Row

        End Sub

        ''' <summary>
        ''' Backs up the active progression rows, then recomputes their base values and instalments
        ''' from the new index table.
        ''' </summary>
        Private Sub UpdateProgressaoCarreira()

            'VENCIMENTO BASE NOVO
            Dim IndiceVencimento As New Dictionary(Of Integer, Double)
            ' Holds only the ten teaching indices from 167 to 370. The four lower indices updated
            ' in ChildRun are absent, so progression rows using them are left unchanged. Add
            ' throws on a duplicate key, so each index may appear once.
            IndiceVencimento.Add(167, 1714.11)
            IndiceVencimento.Add(188, 1910.67)
            IndiceVencimento.Add(205, 2073.43)
            IndiceVencimento.Add(218, 2197.89)
            IndiceVencimento.Add(235, 2360.65)
            IndiceVencimento.Add(245, 2456.38)
            IndiceVencimento.Add(272, 2715.45)
            IndiceVencimento.Add(299, 2982.61)
            IndiceVencimento.Add(340, 3391.6)
            IndiceVencimento.Add(370, 3690.84)


            'COPIAR A BD
            Dim Sql As String = "SELECT PK_PessoalProgressaoCarreira, FK_Escola, FK_Pessoal, IndiceAtual, VencimentoBaseAtual, DataEscalaoAtual, IndiceNovo, VencimentoBaseNovo, DataEscalaoNovo, "
            Sql &= "ValorJaneiro, ValorSetembro, ValorMaio, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy, ValorDezembro, AtivoParaVencimento "
            ' The same FROM/WHERE text serves both the read and the SELECT INTO. The backup
            ' therefore holds the same set of active, non-deleted rows that the loop corrects.
            Dim SqlFrom As String = "FROM PessoalProgressaoCarreira "
            SqlFrom &= "WHERE (AtivoParaVencimento <> 0) AND (DeletedON IS NULL) "
            ' The rows are read before any change, so the loop compares against the stored values.
            Dim dt As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, Sql & SqlFrom, InovarMais.Core.SQL.EmptyParam)
            ' With no active rows, no backup table is created.
            If dt.Rows.Count = 0 Then Return

            ' SELECT ... INTO creates the table, so this statement fails if the table already
            ' exists.
            Dim SqlInto As String = "INTO dbo.TMP_PessoalProgrCarreira_2025 "
            ' The copy is taken before the first UPDATE below, so the temporary table keeps the
            ' pre-correction base values and instalments.
            Call InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, Sql & SqlInto & SqlFrom, InovarMais.Core.SQL.EmptyParam)


            'CORRIGE DADOS
            For Each Row As DataRow In dt.Rows
                Dim PKChave As Integer = Row.Try(Of Integer)("PK_PessoalProgressaoCarreira", 0)
                Dim IndiceAtual As Integer = Row.Try(Of Integer)("IndiceAtual", 0)
                Dim VenciBaseAtual As Double = Row.Try(Of Double)("VencimentoBaseAtual", 0)
                Dim IndiceNovo As Integer = Row.Try(Of Integer)("IndiceNovo", 0)
                ' Only these five columns drive the correction. The other selected columns exist
                ' for the backup copy.
                Dim VenciBaseNovo As Double = Row.Try(Of Double)("VencimentoBaseNovo", 0)

                Dim VenciBaseAtual_Corr As Double = 0
                Dim VenciBaseNovo_Corr As Double = 0
                ' A missing index leaves the corrected value at 0, which the test below then
                ' treats as "not higher".
                If IndiceVencimento.ContainsKey(IndiceAtual) Then VenciBaseAtual_Corr = IndiceVencimento(IndiceAtual)
                If IndiceVencimento.ContainsKey(IndiceNovo) Then VenciBaseNovo_Corr = IndiceVencimento(IndiceNovo)

                ' A row changes only when both corrected values are strictly higher than the
                ' stored ones. This leaves already-updated rows alone and skips indices missing
                ' from the dictionary.
                If VenciBaseAtual_Corr <= VenciBaseAtual OrElse VenciBaseNovo_Corr <= VenciBaseNovo Then Continue For


                'PROGRESSAO ARREDONDADA
                Dim ProgressaoTotal As Double = Math.Round(VenciBaseNovo_Corr - VenciBaseAtual_Corr, 2)
                ' The tiny increment makes exact half-cents round upward in binary. For example, a
                ' total of 95.73 gives 23.93, 47.87 (from 47.865) and 71.80.
                Dim ValorJaneiro_Corr As Double = Math.Round((ProgressaoTotal * 0.25) + 0.0000000001, 2, MidpointRounding.AwayFromZero)
                ' Example with 205 to 218: the total is 124.46, and half of it, 62.23, needs no
                ' rounding.
                Dim ValorSetembro_Corr As Double = Math.Round((ProgressaoTotal * 0.5) + 0.0000000001, 2, MidpointRounding.AwayFromZero)
                ' With the same 124.46 total, 93.345 rounds away from zero to 93.35. The quarter,
                ' 31.115, likewise becomes 31.12.
                Dim ValorMaio_Corr As Double = Math.Round((ProgressaoTotal * 0.75) + 0.0000000001, 2, MidpointRounding.AwayFromZero)
                ' The December value is always the full progression amount.
                Dim ValorDezembro_Corr As Double = ProgressaoTotal

                ' Only the base values, instalments and modification fields change. Indices and
                ' dates are kept.
                Sql = "UPDATE PessoalProgressaoCarreira SET VencimentoBaseAtual = " & Replace(VenciBaseAtual_Corr, ",", ".") & ", VencimentoBaseNovo = " & Replace(VenciBaseNovo_Corr, ",", ".") & ", ValorJaneiro = " & Replace(ValorJaneiro_Corr, ",", ".") & ", ValorSetembro = " & Replace(ValorSetembro_Corr, ",", ".") & " "
                ' The filter is on the primary key only. AtivoParaVencimento and DeletedOn are not
                ' rechecked at update time.
                Sql &= ", ValorMaio = " & Replace(ValorMaio_Corr, ",", ".") & ", ValorDezembro = " & Replace(ValorDezembro_Corr, ",", ".") & ", ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (PK_PessoalProgressaoCarreira = " & PKChave & ") "
                ' Each corrected row is written with its own statement. Rows skipped by the
                ' strictly-higher test get no UPDATE and keep their old ModifiedBy.
                Call InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, Sql, InovarMais.Core.SQL.EmptyParam)

            Next Row

        End Sub

    End Class
End Namespace
