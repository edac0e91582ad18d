' A questionnaire section that holds a list of QPergunta. Every AddPergunta overload ends in the
' one taking a QPergunta, which can move the question after the current highest order. Adding does
' not keep the list sorted, so Reorder sorts it by Ordem. The shared builders create a section
' with one question, or a question followed by an observations question at order 2, or a Sim/Não
' radio question at order 1 optionally followed by a question at order 2.
Namespace LorroTix.QuestionariosCommonObjects
''' <summary>
''' Classe que define uma secção de um questionário: 
''' Abstrai uma classe que define um conjunto de perguntas que fazem sentido ser agrupadas em termos de UI.  
''' </summary>
Public Class QSeccao
    Public Property ID As String
    Public Property Nome As String
    Public Property Perguntas As List(Of QPergunta)
    Public Property Ordem As Integer
    Public Property IsReadonly As Boolean

    Public Sub New()
        ID = ""
        Nome = ""
        Perguntas = New List(Of QPergunta)
        IsReadonly = False
    End Sub

    ''' <summary>
    ''' Overloads without an id generate a GUID; overloads without the print flag set
    ''' MostrarTextoImpressoes to True.
    ''' </summary>
    Public Function AddPergunta(ordem As Integer, texto As String, mostrarTextoImpressoes As Boolean) As QPergunta
        Return AddPergunta(Guid.NewGuid.ToString, ordem, texto, mostrarTextoImpressoes)
    End Function

    Public Function AddPergunta(ordem As Integer, texto As String) As QPergunta
        Return AddPergunta(Guid.NewGuid.ToString, ordem, texto)
    End Function

    Public Function AddPergunta(idP As String, ordem As Integer, texto As String) As QPergunta
        Return AddPergunta(idP, ordem, texto, True)
    End Function

    Public Function AddPergunta(idP As String, ordem As Integer, texto As String, mostrarTextoImpressoes As Boolean) As QPergunta
        ' The question copies the section's current Nome into its Seccao, so renaming the section
        ' later does not update questions already added.
        Dim qPergunta As New QPergunta(idP, ordem, texto, Nome)
        qPergunta.MostrarTextoImpressoes = mostrarTextoImpressoes

        ' Passing False keeps the caller's ordem instead of appending the question at the end.
        Return AddPergunta(qPergunta, False)
    End Function

    ''' <summary>
    ''' Adiciona uma pergunta e, se pedido, actualiza a ordem de forma a que esta seja a última. 
    ''' </summary>
    Public Function AddPergunta(p As QPergunta, updateOrdem As Boolean) As QPergunta
        ' When updateOrdem is False the question keeps its own Ordem, so two questions can share
        ' an order.
        Dim lastOrder As Integer = p.Ordem
        If updateOrdem Then
            lastOrder = 1
            ' Example: existing orders 1, 4 and 2 give 5, and an empty list gives 1; the Any check
            ' is needed because Max throws on an empty sequence.
            If Perguntas.Any() Then lastOrder = Perguntas.Max(Function(x) x.Ordem) + 1
        End If
        p.Ordem = lastOrder
        ' Nothing checks for a duplicate ID, and the list stays in insertion order until Reorder
        ' runs.
        Perguntas.Add(p)
        Return p
    End Function

    Public Sub Reorder()
        ' Assigns a new list instance; OrderBy is stable, so questions with equal Ordem keep their
        ' insertion order.
        Perguntas = Perguntas.OrderBy(Function(x) x.Ordem).ToList
    End Sub

    Public Shared Function BuildSeccaoComPergunta(ordemSeccao As Integer, seccao As String, pergunta As String,
                                   idSeccao As String, idPergunta As String, isReadonly As Boolean) As QSeccao

        ' The question's order is fixed at 1, and its Seccao is set just below because this
        ' constructor leaves it Nothing.
        Dim q As New QPergunta(idPergunta, 1, pergunta)

        q.Seccao = seccao
        ' Read-only affects only the question's PodeSerRespondida; the section's IsReadonly stays
        ' False.
        q.PodeSerRespondida = Not isReadonly

        Dim s As New QSeccao

        s.ID = idSeccao
        s.Nome = seccao
        s.Ordem = ordemSeccao
        ' Replaces the empty list from the constructor with one holding only this question.
        s.Perguntas = New List(Of QPergunta) From {q}

        Return s

    End Function

    Public Shared Function BuildSeccaoComPergunta(ordemSeccao As Integer, seccao As String, pergunta As String,
                               idSeccao As String, idPergunta As String) As QSeccao
        Return BuildSeccaoComPergunta(ordemSeccao, seccao, pergunta, idSeccao, idPergunta, False)
    End Function

    Public Shared Function BuildSeccaoComPerguntaComObs(ordemSeccao As Integer, seccao As String, pergunta As String,
                                                           idSeccao As String, idPergunta As String,
                                                           idPerguntaObs As String, Optional texto As String = "Observações") As QSeccao
        Dim s As QSeccao = QSeccao.BuildSeccaoComPergunta(ordemSeccao, seccao, pergunta, idSeccao, idPergunta)
        ' The observations question gets order 2, the section's Nome as Seccao and
        ' MostrarTextoImpressoes True.
        s.AddPergunta(idPerguntaObs, 2, texto)
        Return s
    End Function

    Public Shared Function BuildSeccaoComPerguntaComSimNao(ordemSeccao As Integer, seccao As String, pergunta As String,
                                           idSeccao As String,
                                           idPerguntaSimNao As String,
                                           idPergunta As String, mostrarTextoPerguntaImpressoes As Boolean) As QSeccao

        ' Empty Texto makes GetTextoPerguntaOuSeccao show the section name for this question.
        Dim qSimNao As New QPergunta(idPerguntaSimNao, 1, "", seccao, QTipoDeResposta.OpcaoUnicaRadioButton)
        ' GetOpcoesFromTexto numbers the options from 1, so Sim gets ID "1" and Não gets ID "2".
        qSimNao.OpcoesDeResposta = QOpcaoResposta.GetOpcoesFromTexto(New List(Of String)({"Sim", "Não"}))
        Dim s1 As New QSeccao With {.ID = idSeccao, .Nome = seccao, .Ordem = ordemSeccao}
        s1.AddPergunta(qSimNao, False)
        ' The follow-up question takes order 2 with the section's name and the caller's print
        ' flag.
        s1.AddPergunta(idPergunta, 2, pergunta, mostrarTextoPerguntaImpressoes)

        Return s1
    End Function

    Public Shared Function BuildSeccaoComPerguntaComSimNaoReadonly(ordemSeccao As Integer, seccao As String,
                                          idSeccao As String,
                                          idPerguntaSimNao As String,
                                          isReadonly As Boolean) As QSeccao

        Dim qSimNao As New QPergunta(idPerguntaSimNao, 1, "", seccao, QTipoDeResposta.OpcaoUnicaRadioButton)
        qSimNao.OpcoesDeResposta = QOpcaoResposta.GetOpcoesFromTexto(New List(Of String)({"Sim", "Não"}))

        ' Only the Sim/Não question becomes unanswerable; the section's IsReadonly stays False.
        qSimNao.PodeSerRespondida = Not isReadonly

        Dim s1 As New QSeccao With {.ID = idSeccao, .Nome = seccao, .Ordem = ordemSeccao}
        s1.AddPergunta(qSimNao, False)

        Return s1
    End Function

End Class
End Namespace
