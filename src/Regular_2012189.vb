' Renames the NumeroMaximoMinutosParaEditarSumarioFaltas column of C_ConfiguracaoSumarioTurma to
' NumeroMaximoMinutosParaEditarSumario and adds an INT column,
' NumeroMaximoMinutosParaEditarFaltas. Each row's value is then copied into the new column, so
' both limits start out equal. The steps must run in this order, because the select reads the
' renamed column and the update writes the new one.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Imports LorroTix.BDs
Namespace LorroTix
  Friend Class Regular_2012189
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      AlteraNomeCampoNaTabela("C_ConfiguracaoSumarioTurma", "NumeroMaximoMinutosParaEditarSumarioFaltas", "NumeroMaximoMinutosParaEditarSumario")
      CriaCampo("NumeroMaximoMinutosParaEditarFaltas", "C_ConfiguracaoSumarioTurma", DataType.INT)

      ' The select reads the column by its new name, so this query only works after the rename
      ' above. One UPDATE is then issued per configuration row, matched on its primary key.
      Dim dt = SQL.Q(BdItem.Regular, " select NumeroMaximoMinutosParaEditarSumario , PK_ConfiguracaoSumarioTurma from C_ConfiguracaoSumarioTurma ")

      For Each r As DataRow In dt.Rows
        Dim nrMinutos = r.Try("NumeroMaximoMinutosParaEditarSumario", 0)
        Dim pk = r.Try("PK_ConfiguracaoSumarioTurma", 0)
        ' For example, a row whose renamed column holds 30 gets 30 in
        ' NumeroMaximoMinutosParaEditarFaltas. Both integers are formatted directly into the SQL
        ' text.
        SQL.X(BdItem.Regular, " update C_ConfiguracaoSumarioTurma set NumeroMaximoMinutosParaEditarFaltas = {0} where PK_ConfiguracaoSumarioTurma = {1} ".FormatWith(nrMinutos, pk))
      Next
    End Sub

    Public Overrides Function Version() As String
      Return "2012.189"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(Year:=2014, Month:=11, Day:=7, Hour:=16, Minute:=0, Second:=0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
