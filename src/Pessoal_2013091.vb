' Corrects the subsídio familiar band table in the Pessoal database for version 2013.091. ChildRun
' returns at once if the Versao table already has a row for Version(). Otherwise it reads every
' AnoCivil from 2017 on in TabelaDadosGeraisVencimentos and corrects four bands for each year.
' Each change is tagged with the version literal.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013091
  Inherits PessoalHelper
  Implements IUpdateBD

#Region "Propriedades IUpdateBD"
  ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Pessoal
    End Get
  End Property

  ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 1, 30, 12, 10, 0)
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

    Dim strSql As String

    strSql = "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos WHERE (AnoCivil >= 2017)"
    ' With no qualifying year rows the loop body never runs and nothing changes. Note that 0 is
    ' the fallback value handed to Try when AnoCivil is read.
    Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

    For Each dr As DataRow In dt.Rows
      Dim anoCivil As Integer = dr.Try("AnoCivil", 0)
      ' The bands join at cent steps: each upper limit plus 0.01 is the next lower limit, so
      ' 2949.24 lies in band 1 and 2949.25 in band 2. Band 4 ends at 999999.99 with both amounts
      ' 0.
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", anoCivil, 1, 2949.24, 145.69, 36.42, "2013.091")
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", anoCivil, 2949.25, 5898.48, 120.26, 30.07, "2013.091")
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", anoCivil, 5898.49, 8847.72, 94.61, 27.21, "2013.091")
      DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", anoCivil, 8847.73, 999999.99, 0, 0, "2013.091")
    Next

  End Sub

  Public Overrides Function Version() As String
    Return "2013.091"
  End Function
#End Region

End Class
End Namespace
