' Applies a pay-table update to the personnel database. It rewrites escalão pay for teaching
' categories and for named non-teaching categories, resets the transitional base pay of active
' teachers by index, and recomputes the staged amounts of active career progressions. ChildRun
' runs these steps in order, but first returns early when the Versao table already holds this
' class's version string or when the first school NC equals one fixed value. Before each row
' change, a D_LOG row is written, tagged with _LogVersao and the year argument. The index-to-pay
' pairs are repeated in two call lists and in a dictionary, so a changed pair has to be edited in
' all three places for the escalões, staff rows and progressions to agree.
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Meets IUpdateBD through Bd, CreatedOn and Run, and overrides Version, whose string is checked
''' against the Versao table before anything is changed.
''' </summary>
Friend Class Pessoal_2013440 : Inherits PessoalHelper : Implements IUpdateBD
    ''' <summary>
    ''' Written as CreatedBy/ModifiedBy in every D_LOG row and as ModifiedBy on updated
    ''' progressions, so every change made here can be found by this text.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.440"
    ''' <summary>
    ''' Tells the caller that this update targets the personnel database.
    ''' </summary>
    Public ReadOnly Property Bd() As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property
    ''' <summary>
    ''' Returns a constant timestamp, identical on every call, as the interface's CreatedOn value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 3, 12, 15, 0)
        End Get
    End Property
    ''' <summary>
    ''' Compared with Versao.Ver at the start of ChildRun; changing this string lets the update run
    ''' again on databases whose Versao table holds only the old string.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.440"
    End Function
    ''' <summary>
    ''' Hands the call to the inherited MotherRun; the work itself is in ChildRun, which does not
    ''' use pkEscola.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Order matters only for the guards: both early returns must come before any write, because
    ''' none of the updates below can be undone from here.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Q As String
        Dim Dt As DataTable

        ' GROUP BY just collapses duplicates; any returned row means this version is already
        ' recorded, and the whole update is skipped.
        Q = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dt = SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, Q, SQL.Parameter("Version", Version))
        If Dt.Rows.Count > 0 Then Return

        Q = "SELECT NC FROM Escola GROUP BY NC"
        ' Only the first returned NC is inspected; a null NC reads as "0", which never matches, so
        ' the update goes ahead.
        Dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Q, SQL.EmptyParam)
        If Dt.Rows.Count > 0 Then
            ' Schools whose first NC equals this constant get none of the changes below.
            If InovarMais.Core.Extensions.Data.DataRows.Try(Of String)(Dt.Rows(0), "NC", "0") = "600063500" Then Return
        End If

        ' Collects each distinct negative category that has at least one active, non-deleted
        ' teacher linked through PessoalEscaloes; a null Deleted counts as not deleted and a null
        ' Activo as inactive.
        Q = "select distinct idcategoria "
        Q += "from pessoal inner join PessoalEscaloes on PK_Pessoal = IDFuncionario inner join Escaloes on pk_escaloes=idescalao inner join grupoescalao on idgrupoescalao=pk_grupoescalao "
        Q += "where pessoal.docente = 'S' and isnull(pessoal.deleted,0) = 0 and isnull(pessoal.Activo,0) <> 0 and (idcategoria < 0)"
        Dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Q, SQL.EmptyParam)

        ' Each category found gets the same fourteen index/value pairs; rows already holding the
        ' value are filtered out inside the called method, so a category with nothing to change
        ' only costs the lookups.
        For Each RowFUNC As DataRow In Dt.Rows
            ' A null idcategoria becomes 0, so the calls in that iteration would look for category
            ' 0 instead.
            Dim IDCategoria As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowFUNC, "idcategoria", 0)

            UpdateValoresTabelaEscaloes_D(167, IDCategoria, 1770.69, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(188, IDCategoria, 1967.25, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(205, IDCategoria, 2130.01, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(218, IDCategoria, 2254.47, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(235, IDCategoria, 2417.23, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(245, IDCategoria, 2512.96, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(272, IDCategoria, 2773.83, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(299, IDCategoria, 3046.74, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(340, IDCategoria, 3464.52, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(370, IDCategoria, 3770.19, _LogVersao, 2026)
            ' The order of these calls has no effect, since each one touches only escalões with
            ' its own Indice.
            UpdateValoresTabelaEscaloes_D(151, IDCategoria, 1621.97, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(126, IDCategoria, 1389.59, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(112, IDCategoria, 1259.46, _LogVersao, 2026)
            UpdateValoresTabelaEscaloes_D(89, IDCategoria, 1045.68, _LogVersao, 2026)

        Next

        '-- 1.Na tabela Remunerações Mínimas - Atualizar o vencimento base conforme o índice.
        UpdateVencimentoBaseDocente(167, 1770.69, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(188, 1967.25, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(205, 2130.01, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(218, 2254.47, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(235, 2417.23, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(245, 2512.96, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(272, 2773.83, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(299, 3046.74, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(340, 3464.52, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(370, 3770.19, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(151, 1621.97, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(126, 1389.59, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(112, 1259.46, _LogVersao, 2026)
        UpdateVencimentoBaseDocente(89, 1045.68, _LogVersao, 2026)

        '-- 2.Na tabela Escaloes
        UpdateValoresTabelaEscaloes("1", "ASSISTENTE OPERACIONAL", 934.99, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("2", "ASSISTENTE OPERACIONAL", 934.99, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("3", "ASSISTENTE OPERACIONAL", 934.99, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("4", "ASSISTENTE OPERACIONAL", 934.99, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("5", "ASSISTENTE OPERACIONAL", 934.99, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("6", "ASSISTENTE OPERACIONAL", 983.0, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("7", "ASSISTENTE OPERACIONAL", 1035.63, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("8", "ASSISTENTE OPERACIONAL", 1074.56, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("9", "ASSISTENTE OPERACIONAL", 1130.72, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("10", "ASSISTENTE OPERACIONAL", 1183.35, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("11", "ASSISTENTE OPERACIONAL", 1236.0, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("12", "ASSISTENTE OPERACIONAL", 1288.62, _LogVersao, 2026)

        ' The same escalão text can occur under several categories; each call is limited to its
        ' own category, so these rows do not collide with the ASSISTENTE OPERACIONAL rows above.
        UpdateValoresTabelaEscaloes("8", "ENCARREGADO OPERACIONAL", 1074.56, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("9", "ENCARREGADO OPERACIONAL", 1130.72, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("10", "ENCARREGADO OPERACIONAL", 1183.35, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("11", "ENCARREGADO OPERACIONAL", 1236.0, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("12", "ENCARREGADO OPERACIONAL", 1288.62, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("13", "ENCARREGADO OPERACIONAL", 1341.25, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("14", "ENCARREGADO OPERACIONAL", 1393.88, _LogVersao, 2026)

        UpdateValoresTabelaEscaloes("5", "ASSISTENTE TÉCNICO", 1035.63, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 1035.63, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 1074.56, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 1130.72, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 1183.35, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 1236.0, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 1288.62, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 1341.25, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 1393.88, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 1446.51, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 1499.15, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 1551.78, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("18", "ASSISTENTE TÉCNICO", 1604.41, _LogVersao, 2026)

        UpdateValoresTabelaEscaloes("15", "COORDENADOR TÉCNICO", 1446.51, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("17", "COORDENADOR TÉCNICO", 1551.78, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("20", "COORDENADOR TÉCNICO", 1709.68, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("22", "COORDENADOR TÉCNICO", 1814.94, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("23", "COORDENADOR TÉCNICO", 1867.57, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("24", "COORDENADOR TÉCNICO", 1920.2, _LogVersao, 2026)

        UpdateValoresTabelaEscaloes("12", "TÉCNICO SUPERIOR", 1499.15, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("16", "TÉCNICO SUPERIOR", 1499.15, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("20", "TÉCNICO SUPERIOR", 1709.68, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("21", "TÉCNICO SUPERIOR", 1762.31, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("24", "TÉCNICO SUPERIOR", 1920.2, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("26", "TÉCNICO SUPERIOR", 2028.62, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("28", "TÉCNICO SUPERIOR", 2137.05, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("30", "TÉCNICO SUPERIOR", 2245.48, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("32", "TÉCNICO SUPERIOR", 2353.9, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("34", "TÉCNICO SUPERIOR", 2462.31, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("36", "TÉCNICO SUPERIOR", 2570.73, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("38", "TÉCNICO SUPERIOR", 2679.17, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("40", "TÉCNICO SUPERIOR", 2790.67, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("42", "TÉCNICO SUPERIOR", 2904.18, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("43", "TÉCNICO SUPERIOR", 2961.89, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("46", "TÉCNICO SUPERIOR", 3134.97, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("49", "TÉCNICO SUPERIOR", 3308.07, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("50", "TÉCNICO SUPERIOR", 3365.77, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("52", "TÉCNICO SUPERIOR", 3481.16, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("54", "TÉCNICO SUPERIOR", 3596.57, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("55", "TÉCNICO SUPERIOR", 3654.25, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("58", "TÉCNICO SUPERIOR", 3827.36, _LogVersao, 2026)

        UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1516.7, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1586.87, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1692.13, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1850.03, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1902.65, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1974.41, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 2100.92, _LogVersao, 2026)

        ' The substitution category is a separate CATEGORIA value and needs its own calls, here
        ' with the same seven values as the category above.
        UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1516.7, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1586.87, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1692.13, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1850.03, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1902.65, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1974.41, _LogVersao, 2026)
        UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 2100.92, _LogVersao, 2026)

        '-- Atualiza o num valores nas progressões
        UpdateProgressaoCarreira()

    End Sub
    ''' <summary>
    ''' Sets Vencimento on every escalão of the given category with the given Indice, writing a
    ''' D_LOG row with the old and new values before each UPDATE.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double, UtilizadorLOG As String, Ano As Integer)

        'Atualiza o vencimento docente em todos os escalões em que seja PPE, TDH, TG1 e TG2
        Dim StrSql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        StrSql += "FROM Escaloes INNER JOIN "
        StrSql += "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
        ' Excluding rows already at NovoValor makes a repeat run change nothing and log nothing
        ' for those rows.
        StrSql += "WHERE (GrupoEscalao.IDCategoria = @IDCategoria) AND (Escaloes.Indice = @Indice) AND (Escaloes.Vencimento <> @NovoValor) "
        ' NovoValor is turned into text with the current culture and any decimal comma is swapped
        ' for a dot; for example, 1770.69 under a comma culture becomes "1770,69" and then
        ' "1770.69".
        Dim Dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, StrSql, SQL.Parameter("IDCategoria", IDCategoria), SQL.Parameter("Indice", Indice), SQL.Parameter("NovoValor", Replace(NovoValor, ",", ".")))

        If Dt.Rows.Count = 0 Then Return

        For Each RowFUNC As DataRow In Dt.Rows
            Dim FK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowFUNC, "PK_Escaloes", 0)
            Dim Vencimento As Double = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(RowFUNC, "Vencimento", 0)
            ' Produces text such as "Atualizou PK:12; IDCategoria:-3; Indice:167; De:1700.5;
            ' Para:1770.69", with both amounts using a dot.
            Dim miniLOG As String = "Atualizou PK:" & FK & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(Vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

            ' The log insert runs before the UPDATE, so the old Vencimento read by the query above
            ' is recorded next to its replacement.
            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql += "VALUES (@Ano, @AtualizaTabelaEscaloes, @Texto, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            ' The "D" in TipoLOG separates these entries from the "ND" entries written by
            ' UpdateValoresTabelaEscaloes.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("Ano", Ano), SQL.Parameter("AtualizaTabelaEscaloes", "ATUALIZACAO TABELA ESCALOES D " & Ano & ""), SQL.Parameter("Texto", miniLOG), SQL.Parameter("UtilizadorLOG", UtilizadorLOG))


            ' Updates by primary key only, so exactly the row selected and logged above is
            ' changed.
            StrSql = "UPDATE Escaloes SET Vencimento = @NovoValor WHERE (PK_Escaloes = @PK) "
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("NovoValor", Replace(NovoValor, ",", ".")), SQL.Parameter("PK", FK))
        Next

    End Sub
    ''' <summary>
    ''' Sets RemuneracaoTransitoria to VencBase for every active teacher at the given Indice who
    ''' already has a positive value, logging each previous value first.
    ''' </summary>
    Private Sub UpdateVencimentoBaseDocente(Indice As Integer, VencBase As Double, UtilizadorLOG As String, Ano As Integer)

        ' Unlike the escalão methods, there is no comparison with the current value, so every
        ' matching teacher is logged and rewritten on each call, even when the amount is
        ' unchanged.
        Dim StrSql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (Indice = @Indice) AND (Activo <> 0) AND (Docente = 'S') "
        Dim Dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("Indice", Indice))

        For Each RowFUNC As DataRow In Dt.Rows
            Dim FK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowFUNC, "PK_Pessoal", 0)
            Dim Remun As Double = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(RowFUNC, "RemuneracaoTransitoria", 0)
            ' Remun is concatenated without the comma-to-dot swap, so its decimal separator
            ' follows the current culture.
            Dim miniLOG As String = "PK:" & FK & ", Remun:" & Remun & ""

            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql += "VALUES (@Ano, @AtualizaVBContratados, @Texto, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            ' TipoLOG carries the index and the new value, so entries for different indices can be
            ' told apart without reading RegistoLOG.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("Ano", Ano), SQL.Parameter("AtualizaVBContratados", "ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " DOCENTES"), SQL.Parameter("Texto", miniLOG), SQL.Parameter("UtilizadorLOG", UtilizadorLOG))

            ' Only the rows read above are updated, one at a time by PK_Pessoal.
            StrSql = "UPDATE Pessoal SET RemuneracaoTransitoria = @VencBase WHERE (PK_Pessoal = @PK)"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("VencBase", Replace(VencBase, ",", ".")), SQL.Parameter("PK", FK))
        Next

    End Sub
    ''' <summary>
    ''' Sets Vencimento for one escalão text within one professional category, matched by name
    ''' through GrupoEscalao, and logs each change the same way as the teaching version.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes(Escalao As String, CategoriaProf As String, NovoValor As Double, UtilizadorLOG As String, Ano As Integer)

        Dim StrSql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        StrSql += "FROM Escaloes INNER JOIN "
        StrSql += "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
        StrSql += "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
        ' Escalao is compared as text, so "8" matches only a stored "8" and not, for example,
        ' "08".
        StrSql += "WHERE (CategoriaProfissional.CATEGORIA = @CategoriaProf) AND (Escaloes.Escalao = @Escalao) AND (Escaloes.Vencimento <> @NovoValor) "
        Dim Dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, StrSql, SQL.Parameter("CategoriaProf", CategoriaProf), SQL.Parameter("Escalao", Escalao), SQL.Parameter("NovoValor", Replace(NovoValor, ",", ".")))

        If Dt.Rows.Count = 0 Then Return

        For Each RowFUNC As DataRow In Dt.Rows
            Dim FK As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowFUNC, "PK_Escaloes", 0)
            Dim Vencimento As Double = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(RowFUNC, "Vencimento", 0)
            Dim miniLOG As String = "Atualizou PK:" & FK & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & Replace(Vencimento, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql += "VALUES (@ano, @AtualizaTabelaEscaloes, @Texto, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            ' The lower-case @ano parameter is paired with SQL.Parameter("ano"), so the two
            ' spellings match here.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("ano", Ano), SQL.Parameter("AtualizaTabelaEscaloes", "ATUALIZACAO TABELA ESCALOES ND " & Ano & ""), SQL.Parameter("Texto", miniLOG), SQL.Parameter("UtilizadorLOG", UtilizadorLOG))


            ' The new value is written as a dot-decimal string, just as in the WHERE filter of the
            ' query above.
            StrSql = "UPDATE Escaloes SET Vencimento = @NovoValor WHERE (PK_Escaloes = @PK) "
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("NovoValor", Replace(NovoValor, ",", ".")), SQL.Parameter("PK", FK))
        Next

    End Sub

    ''' <summary>
    ''' Recomputes the current and new base pay and the four staged amounts of each active,
    ''' non-deleted progression whose both indices get a raise from the dictionary below.
    ''' </summary>
    Private Sub UpdateProgressaoCarreira()
        Dim StrSql As String
        Dim Dt As DataTable

        '-- Atualizar só as que tem VB Novo e Atual diferentes
        Dim VB As New Dictionary(Of Integer, Double)
        ' Holds the same fourteen index/value pairs as the teacher calls in ChildRun; Add throws
        ' on a duplicate key, so each index may appear only once.
        VB.Add(167, 1770.69)
        VB.Add(188, 1967.25)
        VB.Add(205, 2130.01)
        VB.Add(218, 2254.47)
        VB.Add(235, 2417.23)
        VB.Add(245, 2512.96)
        VB.Add(272, 2773.83)
        VB.Add(299, 3046.74)
        VB.Add(340, 3464.52)
        VB.Add(370, 3770.19)
        VB.Add(151, 1621.97)
        VB.Add(126, 1389.59)
        VB.Add(112, 1259.46)
        VB.Add(89, 1045.68)

        ' The column list is kept apart from the FROM clause so that the snapshot query below can
        ' put its INTO between them, where SELECT ... INTO requires it.
        StrSql = "SELECT PK_PessoalProgressaoCarreira, FK_Escola, FK_Pessoal, IndiceAtual, VencimentoBaseAtual, DataEscalaoAtual, IndiceNovo, VencimentoBaseNovo, DataEscalaoNovo, "
        StrSql += "ValorJaneiro, ValorSetembro, ValorMaio, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy, ValorDezembro, AtivoParaVencimento "
        Dim From As String = "FROM PessoalProgressaoCarreira "
        From += "WHERE (AtivoParaVencimento <> 0) AND (DeletedON IS NULL) "
        Dt = SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, StrSql & From, SQL.EmptyParam)
        ' With no active progressions, no snapshot table is created and nothing is updated.
        If Dt.Rows.Count = 0 Then Return
        Dim SqlIns As String
        ' The snapshot is taken only when the table is absent, so it keeps the rows as they were
        ' before the first run, and later runs neither overwrite nor add to it.
        If VerificaExisteTabela("TMP_PessoalProgrCarreira_2026") = False Then
            SqlIns = "INTO dbo.TMP_PessoalProgrCarreira_2026 "
            ' SELECT ... INTO creates the table and copies the same filtered rows that were just
            ' read into Dt.
            SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, StrSql & SqlIns & From, SQL.EmptyParam)
        End If

        For Each RowPROGCA As DataRow In Dt.Rows
            Dim PkProgCa As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowPROGCA, "PK_PessoalProgressaoCarreira", 0)
            Dim IndiceAtual As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowPROGCA, "IndiceAtual", 0)
            Dim VBAtual As Double = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(RowPROGCA, "VencimentoBaseAtual", 0)
            Dim IndiceNovo As Integer = InovarMais.Core.Extensions.Data.DataRows.Try(Of Integer)(RowPROGCA, "IndiceNovo", 0)
            Dim VBNovo As Double = InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(RowPROGCA, "VencimentoBaseNovo", 0)
            Dim NovoVBAtual As Double = 0
            Dim NovoVBNovo As Double = 0
            ' An index missing from the dictionary leaves its new value at 0.
            If VB.ContainsKey(IndiceAtual) Then NovoVBAtual = VB.Item(IndiceAtual)
            If VB.ContainsKey(IndiceNovo) Then NovoVBNovo = VB.Item(IndiceNovo)
            ' Skips the row unless both mapped values are above the stored ones; an unmapped index
            ' (value 0) is skipped when its stored pay is zero or more, and a repeat run is
            ' skipped because the values already match.
            If NovoVBAtual <= VBAtual OrElse NovoVBNovo <= VBNovo Then Continue For

            ' Example: IndiceAtual 167 and IndiceNovo 188 give 1967.25 - 1770.69 = 196.56.
            Dim DifVB As Double = Math.Round(NovoVBNovo - NovoVBAtual, 2)
            ' The tiny addend lifts products stored just under a half cent so that they round up;
            ' with DifVB 196.56 the stages are 49.14 (quarter), 98.28 (half) and 147.42 (three
            ' quarters).
            Dim Jan As Double = Math.Round(DifVB * 0.25 + 0.0000000001, 2, MidpointRounding.AwayFromZero)
            Dim Sett As Double = Math.Round(DifVB * 0.5 + 0.0000000001, 2, MidpointRounding.AwayFromZero)
            Dim Maio As Double = Math.Round(DifVB * 0.75 + 0.0000000001, 2, MidpointRounding.AwayFromZero)
            ' The December stage is the full difference, so the four amounts rise from a quarter
            ' to the whole of DifVB.
            Dim Dez As Double = DifVB

            ' Values are put into the SQL text after the comma-to-dot swap, so the statement
            ' always gets dot-decimal numbers whatever the culture.
            StrSql = "UPDATE PessoalProgressaoCarreira SET VencimentoBaseAtual = " & Replace(NovoVBAtual, ",", ".") & ", VencimentoBaseNovo = " & Replace(NovoVBNovo, ",", ".") & ", ValorJaneiro = " & Replace(Jan, ",", ".") & ", ValorSetembro = " & Replace(Sett, ",", ".") & " "
            ' ModifiedBy gets _LogVersao so that progressions touched here can be matched with the
            ' D_LOG entries of the same update.
            StrSql += ", ValorMaio = " & Replace(Maio, ",", ".") & ", ValorDezembro = " & Replace(Dez, ",", ".") & ", ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (PK_PessoalProgressaoCarreira = " & PkProgCa & ") "
            SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, StrSql, SQL.EmptyParam)
        Next
    End Sub

End Class
End Namespace
