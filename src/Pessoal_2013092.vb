' Schema step for version 2013.092 of the Pessoal database, skipped when Versao already holds its
' row. It adds a bit column to Pessoal and observation text columns to PessoalDescontos and
' VencimentosDescontos. It then registers desconto 90 with code PROPI.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013092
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
    If dtV.Rows.Count > 0 Then Return

    ' CriaCampo takes the column name, the table, the SQL type and a default written as SQL
    ' literal text. That is why the VARCHAR defaults are quoted and the BIT default is a bare 0.
    CriaCampo("RecebeDuodecimosSFN", "Pessoal", "BIT NULL", "0")
    CriaCampo("ObsDesconto", "PessoalDescontos", "VARCHAR(100) NULL", "''")
    CriaCampo("ObsVencDesconto", "VencimentosDescontos", "VARCHAR(100) NULL", "''")

    DALPESSOAL.ActualizacoesFuncoes.CriaNovoDesconto(90, "PROPI", "Propinas", 27, "V", 0)

  End Sub

  Public Overrides Function Version() As String
    Return "2013.092"
  End Function
#End Region

End Class
End Namespace
