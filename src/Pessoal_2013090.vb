' Applies the Pessoal database step for version 2013.090. Run hands pkEscola to the inherited
' MotherRun, and the ChildRun override does this version's work. Unless the Versao table already
' lists this version, ChildRun calls UpdateNIF_Desconto for two desconto keys, passing the same
' number to each.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013090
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
      Return New Date(2017, 1, 26, 22, 25, 0)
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
    ' Version() supplies the literal compared here. Any matching row is taken as already applied,
    ' so the method returns before changing any data.
    Dim dtV As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlVersao, SQL.EmptyParam)
    If dtV.Rows.Count > 0 Then Return

    DALPESSOAL.ActualizacoesFuncoes.UpdateNIF_Desconto(3, 514247517)
    DALPESSOAL.ActualizacoesFuncoes.UpdateNIF_Desconto(33, 514247517)

  End Sub

  Public Overrides Function Version() As String
    Return "2013.090"
  End Function
#End Region

End Class
End Namespace
