' Creates seven brackets for AnoLectivo 2013 at each FK_NivelEnsino from 30 to 35: A, B, NEEA,
' NEEB, POPHA, POPHB and POPHS, with orders 1 to 7. Each new bracket is then linked to that
' level's bonus ids for FK_Ano 1 to 5, with a value of 0. The whole step is skipped if any bracket
' already exists at those levels, and Run hands the school id to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Gallerex_2009133
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      ' #51495: Inserir novos escalões e bonificações para as replecionários

      ' Verificar se já estão inseridos os novos escalões
      Dim query As String = "SELECT PK_Escalao FROM S_Escaloes WHERE FK_NivelEnsino IN (30, 31, 32, 33, 34, 35)"
      Dim dtVerifica As DataTable = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)

      ' A single row at any of the six levels stops the step, so a rerun inserts nothing.
      If dtVerifica.Rows.Count > 0 Then
        Exit Sub
      End If

      ' Lista com o nivel de ensino e as bonificacoes a associar
      Dim listaBonificacoes As New Dictionary(Of Integer, List(Of Integer))
      ' The keys are the levels the loop below walks. A level with no key here would make the
      ' lookup of its bonus list throw KeyNotFoundException.
      listaBonificacoes(30) = {50, 51}.ToList
      listaBonificacoes(31) = {52, 53}.ToList
      listaBonificacoes(32) = {54, 55, 56}.ToList
      listaBonificacoes(33) = {57}.ToList
      listaBonificacoes(34) = {58, 59}.ToList
      listaBonificacoes(35) = {60, 61, 62}.ToList

      ' The insert does not supply PK_Escalao, so the brackets are read back after insertion to
      ' get the ids that the bonus rows need.
      For nivelEnsino As Integer = 30 To 35
        ' Antes de associar as bonificações → inserir os escalões
        Dim sqlInsert = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes, CreatedOn, ModifiedOn, Continente, EscalaoAbonoFamilia, Disponivel) VALUES "
        Dim sqlDados = sqlInsert & "(1, 2013, " & nivelEnsino & ", 'A', 'Escalão A', 0, 0, 1, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'B', 'Escalão B', 0, 0, 2, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'NEEA', 'Escalão NEEA', 0, 0, 3, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'NEEB', 'Escalão NEEB', 0, 0, 4, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'POPHA', 'Escalão POPHA', 0, 0, 5, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'POPHB', 'Escalão POPHB', 0, 0, 6, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        sqlDados += sqlInsert & "(1, 2013, " & nivelEnsino & ", 'POPHS', 'Escalão POPHS', 0, 0, 7, 0, GETDATE(), GETDATE(), 1, 0, 0); "
        SQL.X(BdItem.Gallerex, sqlDados, SQL.EmptyParam)

        ' The read-back filters by level only; because of the guard above, it returns just the
        ' seven rows inserted for this level.
        Dim dtEscaloes As DataTable = SQL.Q(BdItem.Gallerex, "SELECT PK_Escalao FROM S_Escaloes WHERE FK_NivelEnsino = " & nivelEnsino, SQL.EmptyParam)

        ' Obter as várias bonificacoes para aquele nível de ensino
        Dim bonificacoes As List(Of Integer) = listaBonificacoes(nivelEnsino)

        sqlInsert = "INSERT INTO S_BonificacoesEscaloes (FK_Escalao, FK_Ano, FK_Bonificacao, Valor, CreatedOn, ModifiedOn) VALUES "
        sqlDados = ""

        For Each drEscalao As DataRow In dtEscaloes.Rows
          Dim idEscalao As Integer = drEscalao.Try("PK_Escalao", 0)

          ' Rows per level are brackets times 5 years times bonuses; e.g. level 32, with seven
          ' brackets and three bonuses, gets 7 × 5 × 3 = 105 insert statements built into one
          ' string.
          For anoAtendimento As Integer = 1 To 5
            For Each idBonificacao As Integer In bonificacoes
              sqlDados += sqlInsert & "(" & idEscalao & ", " & anoAtendimento & ", " & idBonificacao & ", 0, GETDATE(), GETDATE()); "
            Next
          Next

        Next

        SQL.X(BdItem.Gallerex, sqlDados, SQL.EmptyParam)

      Next

    End Sub

    Public Overrides Function Version() As String
      Return "2009.133"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 1, 16, 10, 39, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

  End Class
End Namespace
