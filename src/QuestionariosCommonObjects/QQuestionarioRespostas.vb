' Stores the answers to one questionnaire, keyed by question ID, and keeps a per-question change
' log as answers are applied. ApplyQuestionario passes each question's answers to Apply, which
' first records a Criada or Alterada action in Historico by comparing them with the stored
' answers, and only then replaces the stored list. The lookup helpers read the same dictionary by
' ValorText. The other classes carry data, with JSON helpers for file answers and a splitter for
' postcode strings.
Imports Newtonsoft.Json
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.QuestionariosCommonObjects

Public Class QQuestionarioComRespostasSimples
	Property Questionario As QQuestionario
	Property Respostas As List(Of QRespostaSimples)

End Class

Public Class QRespostaSimples
	Property IdPergunta As String
	Property TipoResposta As QTipoDeResposta
	Property Resposta As String
	Property DistritoConcelhoFreguesia As NaturalidadeResidencia
	Property Ficheiro As QRespostaFile
	Property Pontuacao As Double?
	Property PontuacaoValidada As Boolean
End Class

Public Class QQuestionarioRespostas
    <StringLength(100)>
    Property IDQuestionario As String

    ''' <summary>
    ''' A missing key means the question was never applied; an empty list stored by Apply still
    ''' counts as present, so a later non-empty answer logs Alterada, not Criada.
    ''' </summary>
    Property Respostas As New Dictionary(Of String, List(Of QResposta))()
    Property Ordem As Integer
    Property Editavel As Boolean
    Property IsActual As Boolean
    Property Historico As List(Of QHistoricoPergunta) = New List(Of QHistoricoPergunta)()

    Sub New()
    End Sub

    Public Sub New(ByVal ordem As Integer)
        Me.Ordem = ordem
    End Sub


    Function ExisteResposta(ByVal idPergunta As String, ByVal respostaAVerificar As String) As Boolean
        Return ExisteResposta(idPergunta, respostaAVerificar, StringComparison.Ordinal)
    End Function

    Function ExisteRespostaIgnoreCase(ByVal idPergunta As String, ByVal respostaAVerificar As String) As Boolean
        Return ExisteResposta(idPergunta, respostaAVerificar, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' True when any stored answer's ValorText equals the value under the given comparison; an
    ''' unknown question gives False rather than throwing.
    ''' </summary>
    Function ExisteResposta(ByVal idPergunta As String, ByVal respostaAVerificar As String, ByVal options As StringComparison) As Boolean
        If Respostas.ContainsKey(idPergunta) Then
            Return Respostas(idPergunta).Any(Function(x) String.Equals(x.ValorText, respostaAVerificar, options))
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns the stored list itself, so changes made by callers affect the dictionary; the empty
    ''' list for an unknown question is new on each call and is not stored.
    ''' </summary>
    Function GetRespostasOrEmpty(ByVal idPergunta As String) As List(Of QResposta)
        If Respostas.ContainsKey(idPergunta) Then
            Return Respostas(idPergunta)
        End If

        Return New List(Of QResposta)
    End Function

    ''' <summary>
    ''' Applies the questions in list order, and the same user is recorded on every history entry
    ''' this creates.
    ''' </summary>
    Sub ApplyQuestionario(ByVal respostas As List(Of QPerguntaComRespostas), ByVal utilizador As QUtilizador)
        For Each perguntaComRespostas In respostas
            Apply(perguntaComRespostas.Pergunta.ID, perguntaComRespostas.Pergunta.Texto, perguntaComRespostas.Respostas, utilizador)
        Next
    End Sub

    ''' <summary>
    ''' The history step reads the old answers, so it must run before the assignment that replaces
    ''' them.
    ''' </summary>
    Overridable Sub Apply(ByVal idPergunta As String, textPergunta As String, ByVal resposta As List(Of QResposta), ByVal utilizador As QUtilizador)
        AddToHistorico(idPergunta, textPergunta, resposta, utilizador)
        Respostas(idPergunta) = resposta
    End Sub

    ''' <summary>
    ''' An existing question logs Alterada only when RespostaChanged finds a difference; a new
    ''' question logs Criada only for a non-empty list, so applying an empty list to a new question
    ''' leaves nothing in Historico.
    ''' </summary>
    Private Sub AddToHistorico(ByVal idPergunta As String, pergunta As String, ByVal resposta As List(Of QResposta), utilizador As QUtilizador)
        If Respostas.ContainsKey(idPergunta) Then
            Dim respostaAlterada = RespostaChanged(idPergunta, resposta)
            If respostaAlterada Then
                AddToHistorico(idPergunta, pergunta, New QHistoricoAccao(QTipoAccaoLog.Alterada, DateTime.Now, utilizador.IDUtilizador, utilizador.Nome))
            End If
        Else
            If resposta.Any Then
                AddToHistorico(idPergunta, pergunta, New QHistoricoAccao(QTipoAccaoLog.Criada, DateTime.Now, utilizador.IDUtilizador, utilizador.Nome))
            End If
        End If
    End Sub

    Private Function RespostaChanged(idPergunta As String, resposta As List(Of QResposta)) As Boolean
        ' A different count is enough to mark a change, for example two stored answers against one
        ' new answer.
        If Respostas(idPergunta).Count <> resposta.Count Then Return True
        ' With equal counts, it reports a change when some new answer has no stored answer with
        ' the same ValorText and ValorTextoLivre; IDs and dates are ignored, and repeats are not
        ' counted, so stored {A,B} against new {A,A} reports no change.
        Return resposta.Any(Function(x) Not Respostas(idPergunta).Any(Function(y) x.ValorText = y.ValorText AndAlso x.ValorTextoLivre = y.ValorTextoLivre))
    End Function

    ''' <summary>
    ''' Adds to the question's existing entry, or creates one that holds this first action; the
    ''' question text is taken only when the entry is created.
    ''' </summary>
    Private Sub AddToHistorico(idPergunta As String, pergunta As String, accao As QHistoricoAccao)
        Dim historicoPergunta = Historico.FirstOrDefault(Function(x) x.IDPergunta = idPergunta)
        If historicoPergunta Is Nothing Then
            Historico.Add(New QHistoricoPergunta(idPergunta, pergunta, accao))
        Else
            historicoPergunta.Accoes.Add(accao)
        End If
    End Sub

End Class

Public Class QRespostaFile
    Property Id As Integer
    Property Name As String

    Public Shared Function Serialize(obj As QRespostaFile) As String
        ' Nothing becomes an empty string, which Deserialize turns back into Nothing, so a missing
        ' file survives the round trip.
        If obj Is Nothing Then Return ""
        Return JsonConvert.SerializeObject(obj)
    End Function

    Public Shared Function Deserialize(obj As String) As QRespostaFile
        If String.IsNullOrWhiteSpace(obj) Then Return Nothing
        Return JsonConvert.DeserializeObject(Of QRespostaFile)(obj)
    End Function
End Class

Public Class QResposta
    Property ID As String
    Property ValorText As String
    Property ValorTextoLivre As String
    Property Data As DateTime = DateTime.Now
    Property IDUtilizador As Integer

    ''' <summary>
    ''' Splits a postcode string into first part, second part and locality; for example "1234-567
    ''' Vila Nova" gives "1234", "567" and "Vila Nova". Blank input returns three empty strings.
    ''' </summary>
    Shared Function GetDadosCodigoPostalFromString(value As String) As Tuple(Of String, String, String)
        Dim CP1 As String = ""
        Dim CP2 As String = ""
        Dim CPLocalidade As String = ""

        If Not String.IsNullOrWhiteSpace(value) Then
            ' Only the first two hyphen-separated pieces are used; any text after a second hyphen
            ' is dropped.
            Dim CP = value.Split(New Char() {"-"c})
            If CP.Length > 0 Then
                CP1 = Trim(CP(0))

                If CP.Length > 1 Then
                    Dim CP22 = CP(1).Split(New Char() {" "c})
                    If CP22.Length > 0 Then
                        CP2 = Trim(CP22(0))
                    End If

                    If CP22.Length > 1 Then
                        ' After the first token is blanked, the join leaves a leading space that
                        ' Trim removes; repeated spaces inside the locality are kept.
                        CP22(0) = ""
                        CPLocalidade = Trim(String.Join(" ", CP22))
                    End If
                End If
            End If
        End If

        Return Tuple.Create(CP1, CP2, CPLocalidade)
    End Function
End Class

Public Class QPerguntaComRespostas
	Public Property Pergunta As QPergunta
	Public Property Respostas As List(Of QResposta)
End Class

End Namespace
