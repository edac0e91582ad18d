' Applies one batch of salary updates to the Pessoal database, and stops early if the version is
' already recorded or the school code matches a fixed value. ChildRun runs three steps in order:
' it raises the minimum-salary values, then sets the pay of each escalão matched by category name,
' and then sets the Grupo D rows matched by index. Every change is first logged to D_LOG with the
' old value, so the log can be read against the new values. Each helper only selects rows whose
' value differs from the target, so running it again writes nothing.
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013245
    Inherits PessoalHelper    : Implements IUpdateBD

    ''' <summary>
    ''' Written as CreatedBy and ModifiedBy on every D_LOG row inserted here, which ties each log
    ''' entry to this update.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.245"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property
    ''' <summary>
    ''' Fixed timestamp reported through IUpdateBD; it does not change between runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 12, 23, 14, 30, 0)
        End Get
    End Property
    ''' <summary>
    ''' The same string is looked up in Versao.Ver by ChildRun to decide whether this update has
    ''' already been applied.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.245"
    End Function

    ''' <summary>
    ''' Delegates to the inherited MotherRun; the per-update work lives in the ChildRun override.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim SqlScript As String
        Dim dtReader As DataTable

        ' Version guard: any Versao row whose Ver equals Version() means this update was already
        ' recorded, and ChildRun returns without touching data.
        SqlScript = "SELECT PK_Versao FROM Versao " & _
                    "WHERE (Ver = '" & Version() & "') " & _
                    "GROUP BY PK_Versao"
        dtReader = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        If dtReader.Rows.Count > 0 Then Exit Sub

        'verificar qual a escola =====================================================================================================
        SqlScript = "SELECT NC FROM Escola GROUP BY NC"
        ' Reads the school code so that one installation can be excluded from the whole update.
        dtReader = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        If dtReader.Rows.Count > 0 Then
            ' Only the first row's NC is compared, and Try yields "0" when the column is missing
            ' or null. On a match, or on a row whose NC equals the fixed code, none of the salary
            ' changes below run.
            If dtReader.Rows(0).Try("NC", "0") = "600063500" Then Exit Sub
            '----------------------------------------------------------------------------------------------------------------------
        End If



        ' Must run before the escalão table calls. For example, an Escaloes row at 665 becomes 705
        ' here, so the later call for ASSISTENTE OPERACIONAL escalão "1" at 705 finds no row with
        ' Vencimento <> 705 and logs nothing.
        UpdateSalarioMinimo(665, 705)

        ' Escalão is passed as text and compared as a string in SQL, and the category must match
        ' CategoriaProfissional.CATEGORIA exactly, accents and spacing included. Rows already at
        ' the target value are skipped.
        UpdateValoresTabelaEscaloes("1", "ASSISTENTE OPERACIONAL", 705)
        UpdateValoresTabelaEscaloes("2", "ASSISTENTE OPERACIONAL", 705)
        UpdateValoresTabelaEscaloes("3", "ASSISTENTE OPERACIONAL", 705)
        UpdateValoresTabelaEscaloes("4", "ASSISTENTE OPERACIONAL", 705)
        UpdateValoresTabelaEscaloes("5", "ASSISTENTE OPERACIONAL", 709.46)
        UpdateValoresTabelaEscaloes("6", "ASSISTENTE OPERACIONAL", 757.01)
        UpdateValoresTabelaEscaloes("7", "ASSISTENTE OPERACIONAL", 809.13)
        UpdateValoresTabelaEscaloes("8", "ASSISTENTE OPERACIONAL", 847.67)
        UpdateValoresTabelaEscaloes("9", "ASSISTENTE OPERACIONAL", 903.27)
        UpdateValoresTabelaEscaloes("10", "ASSISTENTE OPERACIONAL", 955.37)
        UpdateValoresTabelaEscaloes("11", "ASSISTENTE OPERACIONAL", 1007.49)
        UpdateValoresTabelaEscaloes("12", "ASSISTENTE OPERACIONAL", 1059.59)
        ' Categories that share an escalão number get the same amount, but each category is a
        ' separate call because the filter is on both category name and escalão.
        UpdateValoresTabelaEscaloes("8", "ENCARREGADO OPERACIONAL", 847.67)
        UpdateValoresTabelaEscaloes("9", "ENCARREGADO OPERACIONAL", 903.27)
        UpdateValoresTabelaEscaloes("10", "ENCARREGADO OPERACIONAL", 955.37)
        UpdateValoresTabelaEscaloes("11", "ENCARREGADO OPERACIONAL", 1007.49)
        UpdateValoresTabelaEscaloes("12", "ENCARREGADO OPERACIONAL", 1059.59)
        UpdateValoresTabelaEscaloes("13", "ENCARREGADO OPERACIONAL", 1111.72)
        UpdateValoresTabelaEscaloes("14", "ENCARREGADO OPERACIONAL", 1163.82)
        UpdateValoresTabelaEscaloes("5", "ASSISTENTE TÉCNICO", 709.46)
        UpdateValoresTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 809.13)
        UpdateValoresTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 847.67)
        UpdateValoresTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 903.27)
        UpdateValoresTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 955.37)
        UpdateValoresTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 1007.49)
        UpdateValoresTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 1059.59)
        UpdateValoresTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 1111.72)
        UpdateValoresTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 1163.82)
        UpdateValoresTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 1215.93)
        UpdateValoresTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 1268.04)
        UpdateValoresTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 1320.15)
        UpdateValoresTabelaEscaloes("14", "COORDENADOR TÉCNICO", 1163.82)
        UpdateValoresTabelaEscaloes("17", "COORDENADOR TÉCNICO", 1320.15)
        UpdateValoresTabelaEscaloes("20", "COORDENADOR TÉCNICO", 1476.49)
        UpdateValoresTabelaEscaloes("22", "COORDENADOR TÉCNICO", 1580.71)
        UpdateValoresTabelaEscaloes("23", "COORDENADOR TÉCNICO", 1632.82)
        UpdateValoresTabelaEscaloes("24", "COORDENADOR TÉCNICO", 1684.93)
        UpdateValoresTabelaEscaloes("11", "TÉCNICO SUPERIOR", 1007.49)
        UpdateValoresTabelaEscaloes("15", "TÉCNICO SUPERIOR", 1215.93)
        UpdateValoresTabelaEscaloes("19", "TÉCNICO SUPERIOR", 1424.38)
        UpdateValoresTabelaEscaloes("23", "TÉCNICO SUPERIOR", 1632.82)
        UpdateValoresTabelaEscaloes("27", "TÉCNICO SUPERIOR", 1841.26)
        UpdateValoresTabelaEscaloes("31", "TÉCNICO SUPERIOR", 2049.71)
        UpdateValoresTabelaEscaloes("35", "TÉCNICO SUPERIOR", 2258.15)
        UpdateValoresTabelaEscaloes("39", "TÉCNICO SUPERIOR", 2466.6)
        UpdateValoresTabelaEscaloes("42", "TÉCNICO SUPERIOR", 2622.94)
        UpdateValoresTabelaEscaloes("45", "TÉCNICO SUPERIOR", 2779.27)
        UpdateValoresTabelaEscaloes("48", "TÉCNICO SUPERIOR", 2935.6)
        UpdateValoresTabelaEscaloes("51", "TÉCNICO SUPERIOR", 3091.94)
        UpdateValoresTabelaEscaloes("54", "TÉCNICO SUPERIOR", 3248.27)
        UpdateValoresTabelaEscaloes("57", "TÉCNICO SUPERIOR", 3404.6)
        ' The SUBSTITUIÇÃO category has its own rows, so it needs its own calls even though its
        ' amounts match the category above.
        UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1285.42)
        UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1354.9)
        UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1459.12)
        UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1615.45)
        UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1667.55)
        UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1737.04)
        UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1858.64)
        UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1285.42)
        UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1354.9)
        UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1459.12)
        UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1615.45)
        UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1667.55)
        UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1737.04)
        UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1858.64)


        '============================================================================================================================
        '==== Grupo D

        UpdateValoresTabelaEscaloes_D(167, -10, 1536.9)
        ' Grupo D rows are matched by Indice and a category id, not by category name. Each call's
        ' filter is distinct, so the order of the calls (223 follows 272) does not change the
        ' result.
        UpdateValoresTabelaEscaloes_D(188, -10, 1730.16)
        UpdateValoresTabelaEscaloes_D(205, -10, 1886.61)
        UpdateValoresTabelaEscaloes_D(218, -10, 2006.25)
        UpdateValoresTabelaEscaloes_D(235, -10, 2162.7)
        UpdateValoresTabelaEscaloes_D(245, -10, 2254.72)
        UpdateValoresTabelaEscaloes_D(272, -10, 2503.21)
        UpdateValoresTabelaEscaloes_D(223, -10, 2052.26)
        UpdateValoresTabelaEscaloes_D(299, -10, 2751.69)
        UpdateValoresTabelaEscaloes_D(340, -10, 3129.01)
        UpdateValoresTabelaEscaloes_D(370, -10, 3405.09)


    End Sub
    ''' <summary>
    ''' Two independent passes. Active Pessoal rows with a positive RemuneracaoTransitoria below
    ''' ValorNovo are raised to it, and Escaloes rows exactly equal to ValorAntigo are moved to
    ''' ValorNovo. Each pass logs the prior values before its UPDATE runs.
    ''' </summary>
    Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double)
        Dim SqlScript As String
        Dim dtReader As DataTable
        Dim scriptRegistoLog As String = ""

        '------------------- PESSOAL --------------------------------------------------------------------------------------------

        SqlScript = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal " & _
                     "WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
        ' Replace turns a culture-formatted decimal comma into a dot so SQL sees a numeric
        ' literal. Example with ValorNovo 705: a value of 690 is selected, while 0, 705 and 720
        ' are not, and neither are inactive rows.
        dtReader = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        ' Builds one log string for the whole pass, as "PK:n, Remun:v;" per row, so a single D_LOG
        ' row records every value about to be overwritten.
        For Each dtRowItem As DataRow In dtReader.Rows
            Dim pkPessoal As Integer = dtRowItem.Try("PK_Pessoal", 0)
            Dim Remuneracao As Double = dtRowItem.Try("RemuneracaoTransitoria", 0R)
            scriptRegistoLog &= "PK:" & pkPessoal & ", Remun:" & Remuneracao & ";"
        Next

        ' No matching rows leaves the string empty, so no log row is written; the UPDATE below
        ' still runs and affects nothing.
        If Trim(scriptRegistoLog) <> "" Then
            SqlScript = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' AnoEconomico is a fixed year literal, and TipoLOG embeds ValorNovo using default
            ' number formatting. The row list goes in through the @Texto parameter.
            SqlScript &= "VALUES (" & 2022 & ", 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', @Texto, NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.Parameter("Texto", scriptRegistoLog))
        End If

        ' Uses the same WHERE clause as the SELECT, so the rows updated are the rows just logged.
        SqlScript = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        '------------------------------------------------------------------------------------------------------------------------------

        '------------------- ESCALOES --------------------------------------------------------------------------------------------
        scriptRegistoLog = ""

        ' Exact equality on the old amount: a row at 680 is neither logged nor changed, even
        ' though it is below the new minimum.
        SqlScript = "SELECT PK_Escaloes, Vencimento FROM Escaloes " & _
                    "WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        dtReader = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        For Each dtRowItem As DataRow In dtReader.Rows
            Dim pkEscaloes As Integer = dtRowItem.Try("PK_Escaloes", 0)
            Dim Remuneracao As Double = dtRowItem.Try("Vencimento", 0R)
            scriptRegistoLog &= "PK:" & pkEscaloes & ", Remun:" & Remuneracao & ";"
        Next

        If Trim(scriptRegistoLog) <> "" Then
            SqlScript = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SqlScript &= "VALUES (" & 2022 & ", 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', @Texto, NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.Parameter("Texto", scriptRegistoLog))
        End If

        ' Example: ValorAntigo 665 and ValorNovo 705 turn every Escaloes row at exactly 665 into
        ' 705.
        SqlScript = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        '------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Sets the Vencimento of every Escaloes row for one category name and escalão. Each row gets
    ''' its own D_LOG entry (with De and Para values), written just before that row's UPDATE by
    ''' primary key.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes(Escalao As String, CategoriaProf As String, NovoValor As Double)
        Dim SqlScript As String
        Dim dtReader As DataTable

        SqlScript = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        SqlScript &= "FROM Escaloes INNER JOIN "
        SqlScript &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
        SqlScript &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
        ' The Vencimento <> NovoValor condition makes a repeat call a no-op and stops rows already
        ' at the target from producing log entries.
        SqlScript &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
        dtReader = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        ' Nothing to change, so nothing is logged.
        If dtReader.Rows.Count = 0 Then Exit Sub

        For Each dtRowItem As DataRow In dtReader.Rows
            Dim pkEscaloes As Integer = dtRowItem.Try("PK_Escaloes", 0)
            Dim VencimentoAntigo As Double = dtRowItem.Try("Vencimento", 0R)
            ' Amounts are formatted with a dot separator, so the log text reads the same whatever
            ' the culture. Example: "De:665; Para:705".
            Dim scriptRegistoLog As String = "Atualizou PK:" & pkEscaloes & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & Replace(VencimentoAntigo, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

            SqlScript = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SqlScript &= "VALUES (" & 2022 & ", '" & "ATUALIZACAO TABELA ESCALOES ND 2022" & "', @Texto, NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.Parameter("Texto", scriptRegistoLog))

            ' Updates by primary key, not by the join filter, so only the row just logged is
            ' changed.
            SqlScript = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & pkEscaloes & ") "
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        Next
    End Sub

    ''' <summary>
    ''' Same log-then-update flow as UpdateValoresTabelaEscaloes, but rows are found by
    ''' Escaloes.Indice and GrupoEscalao.IDCategoria instead of by category name and escalão text.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double)
        Dim SqlScript As String
        Dim dtReader As DataTable

        SqlScript = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        SqlScript &= "FROM Escaloes INNER JOIN "
        SqlScript &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
        ' No join to CategoriaProfissional, because the category is given directly as an id.
        ' Indice and IDCategoria are integers and are concatenated without quotes.
        SqlScript &= "WHERE (GrupoEscalao.IDCategoria = " & IDCategoria & ") AND (Escaloes.Indice = " & Indice & ") AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
        dtReader = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)

        If dtReader.Rows.Count = 0 Then Exit Sub

        For Each dtRowItem As DataRow In dtReader.Rows
            Dim pkEscaloes As Integer = dtRowItem.Try("PK_Escaloes", 0)
            Dim VencimentoAntigo As Double = dtRowItem.Try("Vencimento", 0R)
            ' Records the index and category id instead of the category name, with old and new
            ' amounts in dot-decimal form.
            Dim scriptRegistoLog As String = "Atualizou PK:" & pkEscaloes & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(VencimentoAntigo, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

            SqlScript = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SqlScript &= "VALUES (" & 2022 & ", '" & "ATUALIZACAO TABELA ESCALOES D 2022" & "', @Texto, NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.Parameter("Texto", scriptRegistoLog))

            ' The primary-key update keeps the change limited to the row logged in the previous
            ' statement.
            SqlScript = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & pkEscaloes & ") "
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlScript, InovarMais.Core.SQL.EmptyParam)
        Next
    End Sub

End Class

End Namespace
