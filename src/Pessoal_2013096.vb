' Version 2013.096 of the Pessoal database fills in multi-currency figures for payroll. After the
' Versao guard, ChildRun adds the needed FLOAT columns. AtualizaRegistosSubRefeicao then converts
' qualifying abono lines into the other currency. AtualizaLinhaOutraMoedaValor then totals
' converted and unconverted abonos and descontos per vencimento into VencimentoOutraMoedaValor
' rows. Order matters: the columns must exist before either query names them, and the conversion
' runs first so the totals include the values it just wrote.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013096
  Inherits PessoalHelper
  Implements IUpdateBD

  Private _LogVersao As String = "Atualizacao 2013.096"

#Region "Propriedades IUpdateBD"
  ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Pessoal
    End Get
  End Property

  ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 3, 2, 14, 45, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub
#End Region

#Region "PessoalHelper CorrerVersao"
  Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

    ' --------------------------------------------------
    ' VERIFICA SE VERSÃO EXISTE
    ' --------------------------------------------------
    Dim sqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
    Dim dtV As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlVersao, SQL.EmptyParam)
    If dtV.Rows.Count > 0 Then Return

    ' ------------------------------------------------------------------------------------------------------------
    ' CAMPOS PARA MULTIMOEDA SUBREFEICOES
    ' ------------------------------------------------------------------------------------------------------------

    CriaCampo("ValorAbonosMultiMoeda", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
    CriaCampo("ValorDescMultiMoeda", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
    CriaCampo("ValorVencBaseMultiMoeda", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
    CriaCampo("ValorVencBaseEuro", "VencimentoOutraMoedaValor", "FLOAT NULL", "0")
    CriaCampo("ValorAbon_MultiMoeda", "VencimentosAbonos", "FLOAT NULL", "0")

    AtualizaRegistosSubRefeicao()
    AtualizaLinhaOutraMoedaValor()

  End Sub

#Region "AtualizaRegistosSubRefeicao"
  ''' <summary>
  ''' Converts each matching abono by its month's exchange rate, where the vencimento's Ano and Mes
  ''' pick the VencimentoOutraMoedaConfig row. Only lines meeting all of these qualify: Ano 2017,
  ''' Recebe_MultiMoeda = 1, TipoAbono = 2, a nonzero Valor and no converted value yet.
  ''' </summary>
  Private Sub AtualizaRegistosSubRefeicao()
    Dim strSql As String
    Dim dsSQL As DataTable

    ' ----------------------------------------------------------------------------------------------------
    ' ITENS SOLICITADOS PARA ACERTO, POIS VENCIMENTO PROCESSADO AINDA EM 2016
    ' ----------------------------------------------------------------------------------------------------
    strSql = "SELECT VencimentosAbonos.Valor, VencimentosAbonos.PK_VencimentoAbono, VencimentoOutraMoedaConfig.TaxaCambio "
    strSql &= "FROM Vencimentos INNER JOIN "
    strSql &= "VencimentosAbonos ON Vencimentos.PK_Vencimento = VencimentosAbonos.FK_Vencimento INNER JOIN "
    strSql &= "VencimentoOutraMoedaConfig ON Vencimentos.Ano = VencimentoOutraMoedaConfig.Ano AND Vencimentos.Mes = VencimentoOutraMoedaConfig.Mes INNER JOIN "
    strSql &= "PessoalDiasSemanaSubRefeicao ON Vencimentos.FK_Pessoal = PessoalDiasSemanaSubRefeicao.FK_Pessoal INNER JOIN "
    strSql &= "TabelaRubricas ON VencimentosAbonos.FK_Abono = TabelaRubricas.Pk_TabelaRubrica "
    ' The ValorAbon_MultiMoeda = 0 filter makes a second run skip lines that were already
    ' converted.
    strSql &= "WHERE (PessoalDiasSemanaSubRefeicao.Recebe_MultiMoeda = 1) AND (TabelaRubricas.TipoAbono = 2) AND (VencimentosAbonos.ValorAbon_MultiMoeda = 0) AND (VencimentosAbonos.Valor <> 0) AND (Vencimentos.Ano = 2017) "
    dsSQL = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    For Each dr As DataRow In dsSQL.Rows
      Dim pkVencimentoAbono As Integer = dr.Try("PK_VencimentoAbono", 0)
      Dim valorBruto As Double = dr.Try("Valor", 0.0)
      Dim taxaCambio As Double = dr.Try("TaxaCambio", 0.0)
      ' Rounds to whole units with Math.Round's default to-even rule. For example, 4.77 × 63.5 =
      ' 302.895 gives 303, while an exact 302.5 would give 302.
      Dim valBase_MT As Double = Math.Round(valorBruto * taxaCambio, 0)
      ' A zero product, from a zero rate or a tiny value, leaves the line untouched, so the filter
      ' picks it up again on a later run.
      If valBase_MT = 0 Then Continue For
      ' CStr follows the current culture, which may write a comma as the decimal separator.
      ' Swapping it for a point keeps the SQL number valid.
      strSql = "UPDATE VencimentosAbonos SET ValorAbon_MultiMoeda = " & Replace(CStr(valBase_MT), ",", ".") & ", ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (PK_VencimentoAbono = " & pkVencimentoAbono & ") "
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
    Next

  End Sub
#End Region

#Region "AtualizaLinhaOutraMoedaValor"
  ''' <summary>
  ''' Recomputes the totals for each VencimentoOutraMoedaValor row joined to a config row, keyed by
  ''' the vencimento that row belongs to.
  ''' </summary>
  Private Sub AtualizaLinhaOutraMoedaValor()
    Dim strSql As String
    Dim dsSQL As DataTable

    strSql = "SELECT PK_VencimentoOutraMoedaValor, FK_Vencimento, VencimentoOutraMoedaConfig.TaxaCambio "
    strSql &= "FROM  VencimentoOutraMoedaValor INNER JOIN "
    strSql &= "VencimentoOutraMoedaConfig ON VencimentoOutraMoedaValor.FK_VencimentoOutraMoedaConfig = VencimentoOutraMoedaConfig.PK_VencimentoOutraMoedaConfig "
    dsSQL = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    Dim listVencimentos As List(Of Integer) = CType(dsSQL.Distinct("FK_Vencimento"), IEnumerable(Of Integer)).ToList
    ' Stopping on an empty list also keeps the IN clauses below from being built with nothing
    ' inside the brackets.
    If listVencimentos.Count = 0 Then Return

    ' ----------------------------------------------------------------------------------------------------
    ' PELOS VENCIMENTOS QUE TEM LINHAS DE MULTIMOEDA, TOTALIZAR OS ABONOS E DESCONTOS
    ' ----------------------------------------------------------------------------------------------------

    strSql = "SELECT Fk_Vencimento, Valor, ValorAbon_MultiMoeda AS ValorMT "
    strSql &= "FROM VencimentosAbonos "
    ' Lines where both the euro value and the converted value are zero are left out, since they
    ' add nothing to any total.
    strSql &= "WHERE (Fk_Vencimento IN (" & String.Join(",", listVencimentos) & ")) AND ((Valor <> 0) OR (ValorAbon_MultiMoeda <> 0)) "
    Dim dtAbonos As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    strSql = "SELECT Fk_Vencimento, Valor, ValorDesc_MultiMoeda AS ValorMT "
    strSql &= "FROM VencimentosDescontos "
    strSql &= "WHERE (Fk_Vencimento IN (" & String.Join(",", listVencimentos) & ")) AND ((Valor <> 0) OR (ValorDesc_MultiMoeda <> 0)) "
    Dim dtDescontos As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    For Each dr As DataRow In dsSQL.Rows
      Dim pk As Integer = dr.Try("PK_VencimentoOutraMoedaValor", 0)
      Dim fkVenc As Integer = dr.Try("FK_Vencimento", 0)
      Dim taxaCambio As Double = dr.Try("TaxaCambio", 0.0)

      Dim valorAbonoMT As Double = 0
      Dim valorDescontoMT As Double = 0
      Dim valorAbonoSemValorMT As Double = 0
      Dim valorDescontoSemValorMT As Double = 0
      Dim valorVencBaseEuro As Double = 0

      ' ---- CALCULAR OS ABONOS
      For Each subDr As DataRow In dtAbonos.Select("FK_Vencimento = " & fkVenc & "")
        Dim valorBruto As Double = subDr.Try("Valor", 0.0)
        Dim valorMT As Double = subDr.Try("ValorMT", 0.0)
        ' A line with a converted value counts only toward the converted total; otherwise its euro
        ' Valor goes to the unconverted total. This way no line is counted twice.
        If valorMT <> 0 Then
          valorAbonoMT += valorMT
        Else
          valorAbonoSemValorMT += valorBruto
        End If
      Next

      ' ---- CALCULAR DESCONTOS
      For Each subDr As DataRow In dtDescontos.Select("FK_Vencimento = " & fkVenc & "")
        Dim valorBruto As Double = subDr.Try("Valor", 0.0)
        Dim valorMT As Double = subDr.Try("ValorMT", 0.0)
        If valorMT <> 0 Then
          valorDescontoMT += valorMT
        Else
          valorDescontoSemValorMT += valorBruto
        End If
      Next

      ' Example: abonos of 5000 converted plus 100.50 unconverted, and descontos of 1200 converted
      ' plus 20.25 unconverted, give ValorVencBaseEuro 80.25. The same lines give
      ' ValorAbonosMultiMoeda 5000, ValorDescMultiMoeda 1200 and ValorVencBaseMultiMoeda 3800.
      valorVencBaseEuro = Math.Round(valorAbonoSemValorMT - valorDescontoSemValorMT, 2)

      ' -----------------------------------------------------------------------------
      ' ATUALIZA OS REGISTOS SE ENCONTRAR ALGO A ACERTAR
      ' -----------------------------------------------------------------------------
      If valorVencBaseEuro = 0 AndAlso valorAbonoMT = 0 AndAlso valorDescontoMT = 0 Then Continue For

      ' The converted amounts are rounded to whole units and the euro base to two decimals. Each
      ' goes through the same comma-to-point swap before being written into the SQL text.
      strSql = "UPDATE VencimentoOutraMoedaValor SET ValorAbonosMultiMoeda = " & Replace(CStr(Math.Round(valorAbonoMT, 0)), ",", ".") & ", "
      strSql &= "ValorDescMultiMoeda = " & Replace(CStr(Math.Round(valorDescontoMT, 0)), ",", ".") & ", "
      strSql &= "ValorVencBaseMultiMoeda = " & Replace(CStr(Math.Round(valorAbonoMT - valorDescontoMT, 0)), ",", ".") & ", "
      strSql &= "ValorVencBaseEuro = " & Replace(CStr(valorVencBaseEuro), ",", ".") & " , ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (PK_VencimentoOutraMoedaValor = " & pk & ") "
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    Next

  End Sub
#End Region

  Public Overrides Function Version() As String
    Return "2013.096"
  End Function
#End Region

End Class
End Namespace
