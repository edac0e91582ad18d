' Version 2013.095 of the Pessoal database. Once the Versao check finds no row for this version,
' it adds an ErroEnvio text column to both E_EmailEnviado and E_EmailApagado.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data

Namespace LorroTix
Friend Class Pessoal_2013095
  Inherits PessoalHelper
  Implements IUpdateBD

  Private _LogVersao As String = "Atualizacao 2013.095"

#Region "Propriedades IUpdateBD"
  ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.Pessoal
    End Get
  End Property

  ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2017, 3, 1, 17, 45, 0)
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
    ' Returning here leaves both tables unchanged when the version row already exists.
    If dtV.Rows.Count > 0 Then Return

    ' ------------------------------------------------------------------------------------------------------------
    ' ERRO ENVIO
    ' ------------------------------------------------------------------------------------------------------------
    CriaCampo("ErroEnvio", "E_EmailEnviado", "VARCHAR(2000) NULL", "''")
    CriaCampo("ErroEnvio", "E_EmailApagado", "VARCHAR(2000) NULL", "''")

  End Sub

  Public Overrides Function Version() As String
    Return "2013.095"
  End Function
#End Region

End Class
End Namespace
