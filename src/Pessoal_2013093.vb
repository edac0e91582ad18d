' Version 2013.093 of the Pessoal database, guarded by the Versao check. It adds twelve salary
' rubrics, three per-vencimento detail tables, audit columns on TabFeriados and a list of
' holidays. It then rewrites the subsídio familiar bands and the disability bonus bands for each
' AnoCivil from 2017 on, as read from TabelaDadosGeraisVencimentos. The _LogVersao text tags the
' holiday and band changes.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013093
  Inherits PessoalHelper
  Implements IUpdateBD

  ''' <summary>
  ''' This text is passed as the last argument of CriaFeriado and of the band calls below, so every
  ''' change they make carries the same tag.
  ''' </summary>
  Private _LogVersao As String = "Atualizacao 2013.093"

#Region "Propriedades IUpdateBD"
  ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Pessoal
    End Get
  End Property

  ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 2, 27, 11, 0, 0)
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
    ' A matching Versao row ends the method here, before any rubric, table or value is touched.
    If dtV.Rows.Count > 0 Then Return

    ' ------------------------------------------------------------------------------------------------------------
    ' ABONOS MOEDA ESPECIFICA
    ' ------------------------------------------------------------------------------------------------------------
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D740", 1, "010208 A0A0", "Subsídios e abonos de fixação, residência e alojamento", "S. F. R. A.", 0, 0, 38, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D750", 1, "010208 A0A9", "Subsídios e abonos de fixação, residência e alojamento (Anos Anteriores)", "S. F. R. A. (AA)", 0, 0, 38, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND810", 0, "010208 A0B0", "Subsídios e abonos de fixação, residência e alojamento", "S. F. R. A.", 0, 0, 38, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND820", 0, "010208 A0B9", "Subsídios e abonos de fixação, residência e alojamento (Anos Anteriores)", "S. F. R. A. (AA)", 0, 0, 38, 0, 0, 0, 0, 0, "")

    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D760", 1, "010211 A0A0", "Subsídio de turno", "Sub. Turno", 0, 0, 39, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D770", 1, "010211 A0A9", "Subsídio de turno (Anos Anteriores)", "Sub. Turno (AA)", 0, 0, 39, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND830", 0, "010211 A0B0", "Subsídio de turno", "Sub. Turno", 0, 0, 39, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND840", 0, "010211 A0B9", "Subsídio de turno (Anos Anteriores)", "Sub. Turno (AA)", 0, 0, 39, 0, 0, 0, 0, 0, "")

    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D780", 1, "010214 A0A0", "Isenção de Horário", "Isen. Hor.", 0, 0, 40, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D790", 1, "010214 A0A9", "Isenção de Horário (Anos Anteriores)", "Isen. Hor. (AA)", 0, 0, 40, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND850", 0, "010214 A0B0", "Isenção de Horário", "Isen. Hor.", 0, 0, 40, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND860", 0, "010214 A0B9", "Isenção de Horário (Anos Anteriores)", "Isen. Hor. (AA)", 0, 0, 40, 0, 0, 0, 0, 0, "")

    ' Keys are column names and values are their SQL types. CriaTabela receives this map plus the
    ' primary key column name, so all three tables share the FK_Vencimento, ValorFixo and
    ' ValorFixoR layout.
    Dim dic As New Dictionary(Of String, String)
    dic("FK_Vencimento") = "INT NULL"
    dic("ValorFixo") = "FLOAT NULL"
    dic("ValorFixoR") = "FLOAT NULL"
    CriaTabela("VencimentosSubResidencia", dic, "PK_VencimentoSubResidencia")

    ' Clearing before refilling keeps each table definition separate, so no column from an earlier
    ' table leaks into the next CriaTabela call.
    dic.Clear()
    dic("FK_Vencimento") = "INT NULL"
    dic("ValorFixo") = "FLOAT NULL"
    dic("ValorFixoR") = "FLOAT NULL"
    CriaTabela("VencimentosSubTurno", dic, "PK_VencimentoSubTurno")

    dic.Clear()
    dic("FK_Vencimento") = "INT NULL"
    dic("ValorFixo") = "FLOAT NULL"
    dic("ValorFixoR") = "FLOAT NULL"
    CriaTabela("VencimentosIsencaoHorario", dic, "PK_VencimentoIsencaoHorario")

    ' ------------------------------------------------------------------------------------------------------------
    ' FERIADO
    ' ------------------------------------------------------------------------------------------------------------
    CriaCampo("CreatedOn", "TabFeriados", "DATETIME", Nothing)
    CriaCampo("CreatedBy", "TabFeriados", "VARCHAR(100)", Nothing)
    CriaCampo("ModifiedOn", "TabFeriados", "DATETIME", Nothing)
    CriaCampo("ModifiedBy", "TabFeriados", "VARCHAR(100)", Nothing)

    ' Each holiday call passes the year, the date with its time part dropped through .Date, the
    ' name, five numeric flags and the log tag. The year argument matches the year of every date
    ' given.
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 4, 14).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 6, 15).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
    DALPESSOAL.ActualizacoesFuncoes.CriaFeriado(2017, New Date(2017, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

    ' ------------------------------------------------------------------------------------------------------------
    ' DESCONTO ABONO FAMILIAR
    ' ------------------------------------------------------------------------------------------------------------

    sqlVersao = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos WHERE (AnoCivil >= 2017)"
    ' Reuses sqlVersao for the year query. Each returned AnoCivil drives one pass of the band
    ' corrections, and no rows means no band is touched.
    Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlVersao, SQL.EmptyParam)

    For Each dr As DataRow In dt.Rows
      Dim anoCivil As Integer = dr.Try("AnoCivil", 0)
      ' The five bands join at cent steps, so 14746.20 falls in band 4 and 14746.21 in band 5.
      ' Band 4 carries 9.46 in both amount positions, and band 5 has both amounts at 0.
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", anoCivil, 1, 2949.24, 146.42, 36.6, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", anoCivil, 2949.25, 5898.48, 120.86, 30.22, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", anoCivil, 5898.49, 8847.72, 95.08, 27.35, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", anoCivil, 8847.73, 14746.2, 9.46, 9.46, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", anoCivil, 14746.21, 999999.99, 0, 0, _LogVersao)
      ' Band 5 is also handed to CriaValorTabelaSubsidioFamiliar, with the same values, right
      ' after its correction.
      DALPESSOAL.ActualizacoesFuncoes.CriaValorTabelaSubsidioFamiliar("5", anoCivil, 14746.21, 999999.99, 0, 0, _LogVersao)

      ' Bonificação: 4 escalões/1 ano/civil/3 fam.numeros 
      ' 1) Ate aos 14 anos – 61.57. € (Até aos 14 anos, completos) - jan 2017: 61,57€ == 61,5
      ' 2) Dos 14 aos 18 anos – 89.67€ (Dos 14 anos ate aos 18 anos, completos) - jan 2017: 89,67€ == 89,5
      ' 3) Dos 18 aos 24 anos – 120.04€ (Dos 18 anos ate aos 24 anos, completos) - jan 2017: 120,04€ == 120,0
      ' 4) Mais do que 24 anos – 177.64€ (Mais do que 24 anos, i.e., a partir de 25 anos, completos) - jan 2017: 177,64€ == 177,5
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(anoCivil, 0, 13, 0, 13, "Até aos 14 anos", 61.57, _LogVersao)
      ' Together with the call above, the age bounds are passed twice in identical pairs and join
      ' without gaps (13 to 14, 17 to 18, 23 to 24), with 150 closing the last range. The amounts
      ' are the exact values from the comment above, not the rounded ones.
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(anoCivil, 14, 17, 14, 17, "Dos 14 aos 18 anos", 89.67, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(anoCivil, 18, 23, 18, 23, "Dos 18 aos 24 anos", 120.04, _LogVersao)
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(anoCivil, 24, 150, 24, 150, "Mais do que 24 anos", 177.64, _LogVersao)
    Next

  End Sub

  Public Overrides Function Version() As String
    Return "2013.093"
  End Function
#End Region

End Class
End Namespace
