' Version 2013.094 of the Pessoal database, skipped when Versao already lists it. It adds four
' Representação rubrics and a VencimentosSubRepresentacao detail table. It also adds two
' alternative columns to TabelaRubricas and seeds them from the existing ClassificacaoEconomica
' and Designacao.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013094
  Inherits PessoalHelper
  Implements IUpdateBD

  Private _LogVersao As String = "Atualizacao 2013.094"

#Region "Propriedades IUpdateBD"
  ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Pessoal
    End Get
  End Property

  ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 3, 1, 10, 45, 0)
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
    ' ABONOS MOEDA ESPECIFICA
    ' ------------------------------------------------------------------------------------------------------------
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D800", 1, "010204 A0A0", "Representação", "Repres.", 0, 0, 41, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D810", 1, "010204 A0A9", "Representação (Anos Anteriores)", "Repres. (AA)", 0, 0, 41, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND870", 0, "010204 A0B0", "Representação", "Repres.", 0, 0, 41, 0, 0, 0, 0, 0, "")
    DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND880", 0, "010204 A0B9", "Representação (Anos Anteriores)", "Repres. (AA)", 0, 0, 41, 0, 0, 0, 0, 0, "")

    Dim dic As New Dictionary(Of String, String)
    dic("FK_Vencimento") = "INT NULL"
    dic("ValorFixo") = "FLOAT NULL"
    dic("ValorFixoR") = "FLOAT NULL"
    ' The map gives each column name its SQL type, and the last argument names the primary key
    ' column.
    CriaTabela("VencimentosSubRepresentacao", dic, "PK_VencimentoSubRepresentacao")

    ' Both columns must exist before the UPDATE below, which reads and writes them by name.
    CriaCampo("ClassifEconomicaAlternativa", "TabelaRubricas", "VARCHAR(100) NULL", "0")
    CriaCampo("DesignacaoAlternativa", "TabelaRubricas", "VARCHAR(255) NULL", "0")

    ' There is no WHERE clause, so every TabelaRubricas row gets its current
    ' ClassificacaoEconomica and Designacao copied over the 0 default. Running this again would
    ' overwrite any edited alternative value with the source columns.
    sqlVersao = "UPDATE TabelaRubricas SET ClassifEconomicaAlternativa = ClassificacaoEconomica, DesignacaoAlternativa = Designacao "
    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlVersao, SQL.EmptyParam)

  End Sub

  Public Overrides Function Version() As String
    Return "2013.094"
  End Function
#End Region

End Class
End Namespace
