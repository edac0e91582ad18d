' Holds one-off data corrections for the personnel database, each a shared method that builds SQL
' text and runs it on the same personnel connection. Most follow a select-then-act pattern: a
' query gathers primary keys matching a year, month or code, then a loop issues one UPDATE or
' DELETE per key and re-checks the old value in its WHERE clause. The creation methods look for an
' existing row by its natural key and insert only when none is found, so repeated calls add
' nothing. No method keeps state between calls, so each can run on its own.
Imports LorroTix.SubSonicHelper.ConnString
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix.DALPESSOAL
Partial Public Class ActualizacoesFuncoes

#Region "FUNCOES"

    ''' <summary>
    ''' Moves September 2012 references from the rubric coded D270 to the one coded D450 in four
    ''' tables: salary allowances, payroll sheet lines, fund requests and allocation plans. The last
    ''' three also get DescricaoAlterada as their description text.
    ''' </summary>
    Public Shared Sub PassaRubrica_010214A0A0_para_010214A0A2()

        Dim Sql As String = ""
        ' Both keys stay 0 when their code has no row or a null key, and the statements below then
        ' use 0 as the rubric key.
        Dim PKRubrica_D270 As Integer = 0
        Dim PKRubrica_D450 As Integer = 0

        Dim DescricaoOriginal As String = "010214 A0A0"
        Dim DescricaoAlterada As String = "010214 A0A2"

        ' GROUP BY collapses repeated keys; if several rubrics share the code, only the first
        ' returned row's key is used.
        Sql = "SELECT Pk_TabelaRubrica FROM TabelaRubricas WHERE (CodigoInterno = 'D270') GROUP BY Pk_TabelaRubrica"
        Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        If ds.Tables(0).Rows.Count <> 0 Then
            If ds.Tables(0).Rows(0).Item(0) IsNot DBNull.Value Then
                PKRubrica_D270 = CInt(ds.Tables(0).Rows(0).Item(0))
            End If
        End If

        Sql = "SELECT Pk_TabelaRubrica FROM TabelaRubricas WHERE (CodigoInterno = 'D450') GROUP BY Pk_TabelaRubrica"
        ds = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        If ds.Tables(0).Rows.Count <> 0 Then
            If ds.Tables(0).Rows(0).Item(0) IsNot DBNull.Value Then
                PKRubrica_D450 = CInt(ds.Tables(0).Rows(0).Item(0))
            End If
        End If

        '---------------------------------------------------
        'VENCIMENTOS: ABONOS 
        '---------------------------------------------------
        Sql = "SELECT VencimentosAbonos.PK_VencimentoAbono "
        Sql &= "FROM  VencimentosAbonos INNER JOIN Vencimentos ON VencimentosAbonos.FK_Vencimento = Vencimentos.PK_Vencimento "
        ' Allowance rows with a zero value stay on the old rubric; only nonzero September 2012
        ' amounts are moved.
        Sql &= "WHERE (Vencimentos.Ano = 2012) AND (Vencimentos.Mes = 9) AND (VencimentosAbonos.FK_Abono = " & PKRubrica_D270 & ") AND (VencimentosAbonos.Valor <> 0) "
        Sql &= "GROUP BY VencimentosAbonos.PK_VencimentoAbono"

        Dim dsRegistos As DataSet = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In dsRegistos.Tables(0).Rows
            ' The WHERE repeats the old-rubric check, so a row already moved is not touched again.
            Sql = "UPDATE VencimentosAbonos SET FK_Abono = " & PKRubrica_D450 & " WHERE (FK_Abono = " & PKRubrica_D270 & ") AND (PK_VencimentoAbono = " & CInt(R.Item("PK_VencimentoAbono")) & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Next


        '---------------------------------------------------
        'FOLHAS DE VENCIMENTOS
        '---------------------------------------------------
        Sql = "SELECT FolhasVencimentosDescricaoRubricas.PK_FolhasVencimentosDescricaoRubricas "
        Sql &= "FROM FolhasVencimentosDescricaoRubricas INNER JOIN "
        Sql &= "FolhasVencimentosDescricao ON  "
        Sql &= "FolhasVencimentosDescricaoRubricas.FK_FolhaVencimentosDescricao = FolhasVencimentosDescricao.PK_FolhasVencimentosDescricao INNER JOIN "
        Sql &= "FolhasVencimentos ON FolhasVencimentosDescricao.FK_FolhaVencimentos = FolhasVencimentos.PK_FolhasVencimentos "
        ' Unlike allowances, payroll sheet lines move whatever their value. The period comes from
        ' the owning sheet, two joins away.
        Sql &= "WHERE (FolhasVencimentos.Ano = 2012) AND (FolhasVencimentos.Mes = 9) AND (FolhasVencimentosDescricaoRubricas.FK_Rubrica = " & PKRubrica_D270 & ") "
        Sql &= "GROUP BY FolhasVencimentosDescricaoRubricas.PK_FolhasVencimentosDescricaoRubricas"

        dsRegistos = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In dsRegistos.Tables(0).Rows
            ' The description is overwritten along with the key, so the line's text matches its
            ' new rubric.
            Sql = "UPDATE FolhasVencimentosDescricaoRubricas SET FK_Rubrica = " & PKRubrica_D450 & ", Descricao = '" & DescricaoAlterada & "' WHERE (FK_Rubrica = " & PKRubrica_D270 & ") AND (PK_FolhasVencimentosDescricaoRubricas = " & CInt(R.Item("PK_FolhasVencimentosDescricaoRubricas")) & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Next

        '---------------------------------------------------
        'TESOURARIA: Requisicao Fundos
        '---------------------------------------------------
        Sql = "SELECT RequisicaoFundosRubricas.PK_RequisicaoFundosRubrica "
        Sql &= "FROM RequisicaoFundos INNER JOIN "
        Sql &= "RequisicaoFundosRubricas ON RequisicaoFundos.PK_RequisicaoFundos = RequisicaoFundosRubricas.FK_RequisicaoFundos "
        ' The year and month filter applies to the request header, and each of its rubric lines is
        ' moved one by one.
        Sql &= "WHERE (RequisicaoFundos.Ano = 2012) AND (RequisicaoFundos.Mes = 9) AND (RequisicaoFundosRubricas.FK_Rubrica = " & PKRubrica_D270 & ") "
        Sql &= "GROUP BY RequisicaoFundosRubricas.PK_RequisicaoFundosRubrica"

        dsRegistos = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In dsRegistos.Tables(0).Rows
            Sql = "UPDATE RequisicaoFundosRubricas SET FK_Rubrica = " & PKRubrica_D450 & ", Descricao = '" & DescricaoAlterada & "' WHERE (FK_Rubrica = " & PKRubrica_D270 & ") AND (PK_RequisicaoFundosRubrica = " & CInt(R.Item("PK_RequisicaoFundosRubrica")) & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Next

        '---------------------------------------------------
        'PLANOS APLICACOES VERBAS
        '---------------------------------------------------
        Sql = "SELECT PlanoAplicacaoVerbasRubricas.PK_PlanoAplicacaoVerbasRubrica "
        Sql &= "FROM PlanoAplicacaoVerbas INNER JOIN "
        Sql &= "PlanoAplicacaoVerbasRubricas ON PlanoAplicacaoVerbas.PK_PlanoAplicacaoVerbas = PlanoAplicacaoVerbasRubricas.FK_PlanoAplicacaoVerbas "
        ' Same pattern for allocation plans: the period comes from the plan header, and every
        ' matching line gets the new key and description.
        Sql &= "WHERE (PlanoAplicacaoVerbas.Ano = 2012) AND (PlanoAplicacaoVerbas.Mes = 9) AND (PlanoAplicacaoVerbasRubricas.FK_Rubrica = " & PKRubrica_D270 & ") "
        Sql &= "GROUP BY PlanoAplicacaoVerbasRubricas.PK_PlanoAplicacaoVerbasRubrica "

        dsRegistos = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In dsRegistos.Tables(0).Rows
            Sql = "UPDATE PlanoAplicacaoVerbasRubricas SET FK_Rubrica = " & PKRubrica_D450 & ", Descricao = '" & DescricaoAlterada & "' WHERE (FK_Rubrica = " & PKRubrica_D270 & ") AND (PK_PlanoAplicacaoVerbasRubrica = " & CInt(R.Item("PK_PlanoAplicacaoVerbasRubrica")) & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Next


    End Sub


    ''' <summary>
    ''' Deletes, one at a time, every salary record of the given year and month whose Actividade is
    ''' 0. Active records and other periods are kept.
    ''' </summary>
    Public Shared Sub ApagaVencimentosSemAtividade(ByVal Ano As Integer, ByVal Mes As Integer)

        Dim Sql As String = ""

        Sql = "SELECT PK_Vencimento "
        Sql &= "FROM Vencimentos "
        Sql &= "WHERE (Ano = " & Ano & ") AND (Mes = " & Mes & ") AND (Actividade = 0)"

        Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In ds.Tables(0).Rows
            Sql = "DELETE FROM Vencimentos WHERE (PK_Vencimento = " & CInt(R.Item("PK_Vencimento")) & ") "
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Next

    End Sub

    ''' <summary>
    ''' Copies the November 2013 salary records into a new table, dbo.Vencimentos_11_2013, before
    ''' deleting them from Vencimentos, so the rows survive elsewhere. SELECT INTO creates its
    ''' target table, so that table must not exist yet. An exception from either statement is
    ''' caught, and the method returns without signalling it.
    ''' </summary>
    Public Shared Sub ApagaVencimentosNovembro2013()

        Dim Sql As String = ""

        Try
            Sql = "SELECT * INTO dbo.Vencimentos_11_2013 FROM Vencimentos  WHERE (Ano = 2013) AND (Mes = 11)"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
            Sql = "DELETE FROM Vencimentos WHERE (Ano = 2013) AND (Mes = 11) "
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sets each employee's user key from the link table in a single joined UPDATE. Employees with
    ''' no link keep their current value. When an employee has several links, SQL Server applies one
    ''' of them without a defined choice.
    ''' </summary>
    Public Shared Sub AtualizaFKUtilizadores()

        Dim Sql As String = ""
        Sql = "UPDATE Pessoal SET Pessoal.FK_TabelaUtilizadores = D_LigacaoUtilizadores.FK_Utilizador "
        Sql &= "FROM D_LigacaoUtilizadores INNER JOIN Pessoal ON D_LigacaoUtilizadores.FK_Pessoal = Pessoal.PK_Pessoal"

        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

    End Sub

    ''' <summary>
    ''' Replaces an employer CGA rate wherever it equals TaxaAntiga. Employee records are always
    ''' updated. When MesVencimento is not 0, that month's salary records and their derived amounts
    ''' are updated too, so passing 0 limits the change to employee records.
    ''' </summary>
    Public Shared Sub CorrigeTaxaEntidadeCGA(ByVal AnoVencimento As Integer, ByVal MesVencimento As Integer, ByVal TaxaAntiga As Double, ByVal NovaTaxa As Double)

        Dim Sql As String = ""

        ' A Double turned into text follows the current culture, so Replace swaps a decimal comma
        ' for the point SQL expects; 23,75 becomes 23.75.
        Sql = "UPDATE Pessoal SET EntidadePatronalCGA = " & Replace(NovaTaxa, ",", ".") & " WHERE (EntidadePatronalCGA = " & Replace(TaxaAntiga, ",", ".") & ")"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

        If MesVencimento <> 0 Then
            ' This must run before the amount recalculation below, which finds salary rows by the
            ' new rate.
            Sql = "UPDATE Vencimentos SET TaxaEntidadeCGA = " & Replace(NovaTaxa, ",", ".") & " WHERE (Ano = " & AnoVencimento & ") AND (Mes = " & MesVencimento & ") AND (TaxaEntidadeCGA = " & Replace(TaxaAntiga, ",", ".") & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

            ' Every nonzero employer amount in the month whose salary record now carries the new
            ' rate is recalculated from it. For example, a remuneration of 1500 at 23.75 gives
            ' ROUND(1500 * 0.2375, 2) = 356.25.
            Sql = "UPDATE VencimentosDescontosCGA SET VencimentosDescontosCGA.EntidadePatronal = ROUND(VencimentosDescontosCGA.Remuneracao * (" & Replace(NovaTaxa / 100, ",", ".") & "),2) "
            Sql &= "FROM VencimentosDescontosCGA INNER JOIN Vencimentos ON VencimentosDescontosCGA.FK_Vencimento = Vencimentos.PK_Vencimento "
            ' The filter checks only the new rate, so rows whose salary record already had
            ' NovaTaxa before this call are recalculated as well.
            Sql &= "WHERE (Ano = " & AnoVencimento & ") AND (Mes = " & MesVencimento & ") AND (VencimentosDescontosCGA.EntidadePatronal <> 0) AND (Vencimentos.TaxaEntidadeCGA = " & Replace(NovaTaxa, ",", ".") & ") "
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)
        End If

    End Sub


    ''' <summary>
    ''' Same rate replacement as the CGA method, for the social security rate. Here only the stored
    ''' rates change; no contribution amounts are recalculated.
    ''' </summary>
    Public Shared Sub CorrigeTaxaEntidadeSS(ByVal AnoVencimento As Integer, ByVal MesVencimento As Integer, ByVal TaxaAntiga As Double, ByVal NovaTaxa As Double)

        Dim Sql As String = ""

        Sql = "UPDATE Pessoal SET EntidadePatronalSS = " & Replace(NovaTaxa, ",", ".") & " WHERE (EntidadePatronalSS = " & Replace(TaxaAntiga, ",", ".") & ")"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

        If MesVencimento <> 0 Then
            Sql = "UPDATE Vencimentos SET TaxaEntidadeSS = " & Replace(NovaTaxa, ",", ".") & " WHERE (Ano = " & AnoVencimento & ") AND (Mes = " & MesVencimento & ") AND (TaxaEntidadeSS = " & Replace(TaxaAntiga, ",", ".") & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

        End If

    End Sub

    ''' <summary>
    ''' Clears the three social security fields on every row of FaltasDescontaVencimento, with no
    ''' filter by period or employee.
    ''' </summary>
    Public Shared Sub CorrigeFaltasDescontamDoencaParentalidade_SS()

        Dim Sql As String = ""

        Sql = "UPDATE FaltasDescontaVencimento SET RSS_Doenca = 0, RSS_Parentalidade = 0, RSS_ParentalidadeTipoTaxa = 0 "
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

    End Sub

    ''' <summary>
    ''' Finds the month's salary records whose TotalReceber differs from allowances minus deductions
    ''' rounded to two places, and rewrites TotalReceber with that difference. For example,
    ''' allowances of 1200.5 and deductions of 310.25 give 890.25, which replaces a stored 890.
    ''' </summary>
    Public Shared Sub CorrigeVencimentosTotalAReceber(ByVal AnoVencimento As Integer, ByVal MesVencimento As Integer)

        Dim Sql As String = ""

        Sql = "SELECT PK_Vencimento, TotalAbonos, TotalDescontos, TotalReceber, TipoProcessamento "
        Sql &= "FROM Vencimentos "
        Sql &= "WHERE (Ano = " & AnoVencimento & ") AND (Mes = " & MesVencimento & ") AND (ROUND(TotalAbonos - TotalDescontos, 2) <> TotalReceber)"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

        Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.Pessoal, Sql)
        For Each R As DataRow In ds.Tables(0).Rows
            Dim TotalAbonos As Double = 0
            Dim TotalDescontos As Double = 0
            Dim TotalReceber As Double = 0
            Dim FKVencimento As Integer = 0

            ' Null totals count as 0. A null key leaves FKVencimento at 0, so the update then
            ' targets key 0.
            If R.Item("PK_Vencimento") IsNot DBNull.Value Then FKVencimento = CInt(R.Item("PK_Vencimento"))

            If R.Item("TotalAbonos") IsNot DBNull.Value Then TotalAbonos = CDbl(R.Item("TotalAbonos"))
            If R.Item("TotalDescontos") IsNot DBNull.Value Then TotalDescontos = CDbl(R.Item("TotalDescontos"))

            TotalReceber = Math.Round(TotalAbonos - TotalDescontos, 2)

            ' Same comma-to-point conversion as the rate methods, so the amount reaches SQL with a
            ' decimal point.
            Sql = "UPDATE Vencimentos SET TotalReceber = " & Replace(TotalReceber, ",", ".") & " WHERE (PK_Vencimento = " & FKVencimento & ")"
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

        Next

    End Sub

    ''' <summary>
    ''' Removes the IRS table rows for one calendar year and type. The year is inlined as an integer
    ''' and Tipo is passed as a named parameter.
    ''' </summary>
    Public Shared Sub ApagaRegistosTabelaIRS(ByVal Ano As Integer, ByVal Tipo As String)

        Dim StrSql As String = ""

        StrSql = "DELETE FROM TabelaIRS WHERE (AnoCivil = " & Ano & ") AND (Tipo = @Tipo)"
        SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Tipo", Tipo))

    End Sub

    ''' <summary>
    ''' Sets DiasUteis to the given value on every absence with that CodME, however many rows share
    ''' it.
    ''' </summary>
    Public Shared Sub UpdateFaltaDiasUteis(ByVal codME As Integer, ByVal DescontaDiasUteis As Integer)

        Dim Sql As String = ""

        Sql = "UPDATE Faltas SET DiasUteis = " & DescontaDiasUteis & " WHERE (CodME = " & codME & ")"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

    End Sub

    ''' <summary>
    ''' Marks a single absence, found by primary key, as counting working days by setting DiasUteis
    ''' to 1.
    ''' </summary>
    Public Shared Sub UpdateFaltaDiasUteis(ByVal FKFalta As Integer)

        Dim Sql As String = ""

        Sql = "UPDATE Faltas SET DiasUteis = 1 WHERE (PK_Falta = " & FKFalta & ")"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

    End Sub

    ''' <summary>
    ''' Counterpart of the overload above: it sets DiasUteis to 0 for one absence by primary key.
    ''' </summary>
    Public Shared Sub UpdateFaltaDiasNaoUteis(ByVal FKFalta As Integer)

        Dim Sql As String = ""

        Sql = "UPDATE Faltas SET DiasUteis = 0 WHERE (PK_Falta = " & FKFalta & ")"
        ExecuteSQL(SubsonicProviderHelpers.Pessoal, Sql)

    End Sub

    ''' <summary>
    ''' Renames the CGA situation code that matches Codigo. If no row has that code, the UPDATE
    ''' changes nothing.
    ''' </summary>
    Public Shared Sub UpdateCodigoSituacoCGA(ByVal Codigo As String, ByVal Descricao As String)

        Dim StrSql As String = ""

        StrSql = "UPDATE CodigosSituacaoCGA SET Designacao = @Descricao WHERE (Codigo = @Codigo)"
        SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Descricao", Descricao), {SQL.Parameter(Of String)("Codigo", Codigo)})

    End Sub

    ''' <summary>
    ''' Inserts the code only when no row with the same Codigo exists, so an existing row keeps its
    ''' old description and type. The creation and modification times come from the server clock,
    ''' and the author fields get a fixed text.
    ''' </summary>
    Public Shared Sub CriaNovoRegistoCodigoSituacaoCGA(ByVal Codigo As String, ByVal Descricao As String, ByVal Tipo As String)

        Dim StrSql As String = ""

        StrSql = "SELECT PK_CodigoSituacaoCGA FROM CodigosSituacaoCGA WHERE (Codigo = @Codigo) GROUP BY PK_CodigoSituacaoCGA"
        Dim DT As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Codigo", Codigo))
        If DT.Rows.Count = 0 Then
            StrSql = "INSERT INTO CodigosSituacaoCGA (Codigo, Designacao, Tipo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@Codigo, @Descricao, @Tipo, GETDATE(), 'GALMELIO +AZ', GETDATE(), 'GALMELIO +AZ')"
            SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Codigo", Codigo), {SQL.Parameter(Of String)("Descricao", Descricao), SQL.Parameter(Of String)("Tipo", Tipo)})
        End If

    End Sub

    ''' <summary>
    ''' The duplicate check uses Letra and Descricao together, so the same letter with a new
    ''' description adds a second row. Versao is stored as both creator and modifier.
    ''' </summary>
    Public Shared Sub CriaNovoRegistoTiposGratificacoesSuplementos(ByVal Letra As String, ByVal Descricao As String, ByVal Versao As String)

        Dim StrSql As String = ""

        StrSql = "SELECT PK_TipoGratificacaoSuplemento FROM TiposGratificacoesSuplementos WHERE (Letra = @Letra) AND (Descricao = @Descricao) GROUP BY PK_TipoGratificacaoSuplemento"
        Dim DT As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Letra", Letra), {SQL.Parameter(Of String)("Descricao", Descricao)})
        If DT.Rows.Count = 0 Then
            StrSql = "INSERT INTO TiposGratificacoesSuplementos (Letra, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@Letra, @Descricao, GETDATE(), @Versao, GETDATE(), @Versao)"
            SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Letra", Letra), {SQL.Parameter(Of String)("Descricao", Descricao), SQL.Parameter(Of String)("Versao", Versao)})
        End If

    End Sub

    ''' <summary>
    ''' Adds a marital status only if no row has the same EstadoCivil text. DescricaoExtra is not
    ''' set here.
    ''' </summary>
    Public Shared Sub CriaNovoEstadoCivil(ByVal Descricao As String)

        Dim StrSql As String = ""

        StrSql = "SELECT PK_EstadoCivil FROM EstadosCivis WHERE (EstadoCivil = @Descricao) GROUP BY PK_EstadoCivil"
        Dim DT As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Descricao", Descricao))
        If DT.Rows.Count = 0 Then
            StrSql = "INSERT INTO EstadosCivis (EstadoCivil) VALUES (@Descricao)"
            SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Descricao", Descricao))
        End If

    End Sub

    ''' <summary>
    ''' Uniqueness is the pair of texts. Under standard null comparison, an existing row with the
    ''' same status and a null DescricaoExtra does not match, so a second row is inserted.
    ''' </summary>
    Public Shared Sub CriaNovoEstadoCivil(ByVal Descricao As String, ByVal DescricaoExtra As String)

        Dim StrSql As String = ""

        StrSql = "SELECT PK_EstadoCivil FROM EstadosCivis WHERE (EstadoCivil = @Descricao) AND (DescricaoExtra = @DescricaoExtra) GROUP BY PK_EstadoCivil"
        Dim DT As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Descricao", Descricao), {SQL.Parameter(Of String)("DescricaoExtra", DescricaoExtra)})
        If DT.Rows.Count = 0 Then
            StrSql = "INSERT INTO EstadosCivis (EstadoCivil, DescricaoExtra) VALUES (@Descricao, @DescricaoExtra)"
            SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("Descricao", Descricao), {SQL.Parameter(Of String)("DescricaoExtra", DescricaoExtra)})
        End If

    End Sub

    ''' <summary>
    ''' Sets DescricaoExtra only after confirming that the key still holds the expected status text.
    ''' If PK and EstadoCivil do not match, the row is left unchanged.
    ''' </summary>
    Public Shared Sub UpdateDescricaoExtraEstadoCivil(ByVal PK As Integer, ByVal EstadoCivil As String, ByVal DescricaoExtra As String)

        Dim StrSql As String = ""

        StrSql = "SELECT PK_EstadoCivil FROM EstadosCivis WHERE (PK_EstadoCivil = " & PK & ") AND (EstadoCivil = @EstadoCivil) GROUP BY PK_EstadoCivil"
        Dim DT As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("EstadoCivil", EstadoCivil))
        If DT.Rows.Count <> 0 Then
            StrSql = "UPDATE EstadosCivis SET DescricaoExtra =  @DescricaoExtra WHERE (PK_EstadoCivil = " & PK & ") "
            SQL.X(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter(Of String)("DescricaoExtra", DescricaoExtra))
        End If

    End Sub


#End Region

End Class
End Namespace
