' Merges duplicate NEEA brackets of AnoLectivo 2013 in the Gallerex database, keeping one bracket
' per FK_NivelEnsino. ChildRun runs the merge, and Run hands the school id to the inherited
' MotherRun. The merge finds each level with more than one NEEA row, repoints references to one
' surviving id and then removes the others.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Gallerex_2009128
    Inherits GallerexHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

      CorrigeExcessoEscaloesNEEA()

    End Sub

    Public Overrides Function Version() As String
      Return "2009.128"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2013, 9, 30, 12, 30, 0)
      End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' After a merge the grouped query finds no level with more than one NEEA row, so running the
    ''' step again changes nothing.
    ''' </summary>
    Private Sub CorrigeExcessoEscaloesNEEA()

      Dim query As String

      query = "SELECT AnoLectivo as anolectivo, Fk_NivelEnsino as idnivelensino, Abreviatura as abreviatura"
      query += " FROM S_Escaloes"
      query += " WHERE AnoLectivo = 2013"
      query += " AND Abreviatura = 'NEEA'"
      query += " Group by AnoLectivo, Fk_NivelEnsino, Abreviatura"
      query += " Having count(Pk_Escalao) > 1"
      Dim dtEscoloesDuplicados = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)
      If dtEscoloesDuplicados.Rows.Count = 0 Then
        Exit Sub
      End If

      For Each drEscalao As DataRow In dtEscoloesDuplicados.Rows
        Dim idnivelensino = drEscalao.Try("idnivelensino", 0)
        Dim abreviatura = drEscalao.Try(Of String)("abreviatura", "")

        ' Obter os ids dos escaloes deste tipo e deste ano letivo
        query = "SELECT Pk_Escalao as idescalao FROM S_Escaloes WHERE Abreviatura = 'NEEA' AND Fk_NivelEnsino = " & idnivelensino & " AND AnoLectivo = 2013"
        Dim dtDados = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)

        Dim idsEscaloes = dtDados.Distinct("idescalao").ToList

        If idsEscaloes.Count = 0 Then Continue For

        ' The first id in the list is kept and the rest are folded into it; e.g. ids 101, 102 and
        ' 103 keep 101, and the IN list covers 102 and 103.
        Dim idEscalaoManter = idsEscaloes(0)
        idsEscaloes.RemoveAt(0)

        Dim listaTodosIdsEscalao = BuildIN(idsEscaloes, "")

        ' Meal tickets and applications are repointed to the kept id before the extra brackets are
        ' deleted, so neither table is left referring to a removed id.
        Dim sqlDados = "Update R_RefeicaoSenhas set FK_Escalao = " & idEscalaoManter & " Where FK_Escalao in " & listaTodosIdsEscalao & " ;"
        sqlDados += " Update S_Candidaturas set FK_Escalao = " & idEscalaoManter & " Where FK_Escalao in " & listaTodosIdsEscalao & " ;"
        sqlDados += " Delete from S_Escaloes Where PK_Escalao in " & listaTodosIdsEscalao
        sqlDados += " Delete from S_BonificacoesEscaloes Where FK_Escalao in " & listaTodosIdsEscalao

        SQL.X(BdItem.Gallerex, sqlDados, SQL.EmptyParam)

      Next

    End Sub

  End Class
End Namespace
