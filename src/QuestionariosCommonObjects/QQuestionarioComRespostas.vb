' Keeps the change history of a question: each QHistoricoPergunta holds the question's ID and text
' plus a list of QHistoricoAccao entries, starting with the one given to its constructor. Each
' entry records the action type, time and user, and ToString renders it as a Portuguese line built
' from the action's description.
Imports Newtonsoft.Json
Imports System.ComponentModel.DataAnnotations
Imports InovarMais.Core.Extensions
Namespace LorroTix.QuestionariosCommonObjects

Public Class QHistoricoPergunta
    Property IDPergunta As String
    Property Ordem As Integer
    Property Pergunta As String

    ''' <summary>
    ''' Created up front so the constructor can add the first action; later actions are appended to
    ''' this list by the caller.
    ''' </summary>
    Property Accoes As List(Of QHistoricoAccao) = New List(Of QHistoricoAccao)
    Sub New(idPergunta As String, pergunta As String, accao As QHistoricoAccao)
        Me.IDPergunta = idPergunta
        Me.Pergunta = pergunta
        Me.Ordem = Ordem
        Me.Accoes.Add(accao)
    End Sub
End Class

Public Class QHistoricoAccao
    Property Accao As QTipoAccaoLog
    Property Data As DateTime
    Property IDUtilizador As Integer
    Property NomeUtilizador As String

    Sub New(accao As QTipoAccaoLog, data As DateTime, idUser As Integer, nomeUser As String)
        Me.Accao = accao
        Me.Data = data
        Me.IDUtilizador = idUser
        Me.NomeUtilizador = nomeUser
    End Sub

    Public Overrides Function ToString() As String
        ' Time is written day-month-year with a 24-hour clock and seconds.
        Return $"{Accao.GetDescription()} em {Data.ToString("dd-MM-yyyy HH:mm:ss")} por {NomeUtilizador}"
    End Function
End Class


End Namespace
