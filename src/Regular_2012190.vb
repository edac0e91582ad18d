' Moves assessment data to the V2 assessment API for every class whose FK_Ano lies between 48 and
' 62, with both ends included by BETWEEN. The conversion uses a fixed grade scale from 0 to 20.
' The classes are read once and the scale is built in memory, then a single UpgradeDataFromV1 call
' receives both. The query's DataTable is disposed only when the Using block ends, after that call
' returns.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Namespace LorroTix
  Friend Class Regular_2012190
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      ' The API object is constructed with the inherited By value before any data is read.
      Dim v2Api As New InovarMais.Avaliacoes.V2.API(By)

      Using dt = SQL.Q(BdItem.Regular, "select PK_Turma from M_Turma where FK_Ano between 48 and 62")
        ' Each grade maps to a band on a 0-100 scale. Grade 0 covers only 0, and any grade n from
        ' 1 to 20 covers 5n-4 through 5n, so the bands touch without overlapping and together span
        ' 0 to 100. Valor and Descricao always carry the same text.
        Dim notas As New List(Of InovarMais.Avaliacoes.V2.Nota)

        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "0", .Descricao = "0", .MinBase100 = 0, .MaxBase100 = 0})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "1", .Descricao = "1", .MinBase100 = 1, .MaxBase100 = 5})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "2", .Descricao = "2", .MinBase100 = 6, .MaxBase100 = 10})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "3", .Descricao = "3", .MinBase100 = 11, .MaxBase100 = 15})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "4", .Descricao = "4", .MinBase100 = 16, .MaxBase100 = 20})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "5", .Descricao = "5", .MinBase100 = 21, .MaxBase100 = 25})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "6", .Descricao = "6", .MinBase100 = 26, .MaxBase100 = 30})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "7", .Descricao = "7", .MinBase100 = 31, .MaxBase100 = 35})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "8", .Descricao = "8", .MinBase100 = 36, .MaxBase100 = 40})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "9", .Descricao = "9", .MinBase100 = 41, .MaxBase100 = 45})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "10", .Descricao = "10", .MinBase100 = 46, .MaxBase100 = 50})
        ' For example, grade 11 covers 5x11-4 = 51 through 55, so a base-100 value of 53 falls in
        ' it, while 56 already starts grade 12.
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "11", .Descricao = "11", .MinBase100 = 51, .MaxBase100 = 55})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "12", .Descricao = "12", .MinBase100 = 56, .MaxBase100 = 60})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "13", .Descricao = "13", .MinBase100 = 61, .MaxBase100 = 65})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "14", .Descricao = "14", .MinBase100 = 66, .MaxBase100 = 70})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "15", .Descricao = "15", .MinBase100 = 71, .MaxBase100 = 75})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "16", .Descricao = "16", .MinBase100 = 76, .MaxBase100 = 80})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "17", .Descricao = "17", .MinBase100 = 81, .MaxBase100 = 85})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "18", .Descricao = "18", .MinBase100 = 86, .MaxBase100 = 90})
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "19", .Descricao = "19", .MinBase100 = 91, .MaxBase100 = 95})
        ' Grade 20 ends at exactly 100, the top of the scale.
        notas.Add(New InovarMais.Avaliacoes.V2.Nota With {.Valor = "20", .Descricao = "20", .MinBase100 = 96, .MaxBase100 = 100})

        ' Only the PK_Turma column is handed over, reduced with Distinct so each class appears
        ' once, together with the full 21-entry scale.
        v2Api.UpgradeDataFromV1(dt.Distinct("PK_Turma"), notas)
      End Using

    End Sub

    Public Overrides Function Version() As String
      Return "2012.190"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(Year:=2014, Month:=11, Day:=13, Hour:=11, Minute:=13, Second:=0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
