' Sets FK_TipoAvaliacao on each curricular distribution linked to classes with school year 2014
' and FK_Ano 8. The type is chosen from the distribution's discipline, and each row is stamped
' with the current user and time. One query reads the rows, then one UPDATE is sent per row.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Namespace LorroTix
  Friend Class Regular_2012185
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      ' DISTINCT collapses the duplicate rows the join to M_Turma yields when several classes
      ' share one distribution, so each PK_DistribuicaoCurricular is updated once. Using disposes
      ' the table afterwards.
      Using dt = SQL.Q(BdItem.Regular, "select distinct PK_DistribuicaoCurricular, FK_Disciplina from C_MatrizCurricular join C_DistribuicaoCurricular dc on PK_MatrizCurricular = dc.FK_MatrizCurricular join M_OfertaCurricular oc on PK_MatrizCurricular = oc.FK_MatrizCurricular join M_Turma t on FK_Turma = PK_Turma and dc.FK_Ano = t.FK_Ano where AnoLectivo = 2014 and t.FK_Ano = 8")
        For Each r As DataRow In dt.Rows
          Dim pk As Integer = r.Try("PK_DistribuicaoCurricular", 0)
          Dim disc As Integer = r.Try("FK_Disciplina", 0)
          ' Disciplines 168 and 5 get type 1 and any other discipline gets 5; for example,
          ' FK_Disciplina 168 gives 1, while 20 gives 5.
          Dim fk_tipo = If({168, 5}.Contains(disc), 1, 5)

          ' Single quotes in By are doubled so the name stays inside its quoted SQL literal, while
          ' the two integers are formatted straight into the statement text.
          Dim sqlUpdate As String = "update C_DistribuicaoCurricular set FK_TipoAvaliacao = {0}, ModifiedBy = '{1}', ModifiedOn = GETDATE() where PK_DistribuicaoCurricular = {2}".FormatWith(fk_tipo, By.Replace("'", "''"), pk)
          SQL.X(BdItem.Regular, sqlUpdate)
        Next
      End Using
    End Sub

    Public Overrides Function Version() As String
      Return "2012.185"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 10, 14, 12, 34, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
