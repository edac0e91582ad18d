' Models a questionnaire as a list of sections, each holding its questions, and keeps questions
' and sections consistent as questions are added, replaced, moved or removed. A question names its
' section by text in its Seccao property: AddPergunta and SetPergunta use that name to find or
' create the section, while RemoveAndAddPergunta takes the target section as an argument and
' copies its Ordem. Sections are matched by Nome and questions by ID, and every lookup walks
' Seccoes in list order, so the first match wins when names or IDs repeat. ReorderSeccoesPerguntas
' sorts the stored lists in place, while the parameterless GetPerguntas returns a sorted copy and
' leaves the lists as they are. QUtilizador pairs a user identifier with a name.
Namespace LorroTix.QuestionariosCommonObjects
    Public Class QQuestionario

        Public Property ID As String
        Public Property Seccoes As New List(Of QSeccao)

        Public Property AnoLetivo As Integer
        Public Property Ordem As Integer

        Public Property Titulo As String

        ''' <summary>
        ''' A new questionnaire starts inactive until Ativo is set.
        ''' </summary>
        Public Property Ativo As Boolean = False
        Public Property ImplicaSubmissaoAnteriores As Boolean
        Public Property NivelEnsino As Integer


        Public Property DataCriacao As DateTime

        ''' <summary>
        ''' Adiciona uma pergunta na seccção do questionario,
        ''' se a pergunta já estiver criada remove-a da antiga seccao e adiciona na nova seccao pretendida
        ''' </summary>
        Public Function RemoveAndAddPergunta(pergunta As QPergunta, seccaoPergunta As QSeccao, updateOrdem As Boolean) As Boolean

            'Delete pergunta on OLD SECCAO
            Dim question As QPergunta = Me.GetPergunta(pergunta.ID)
            ' The question is removed before the destination is looked up, so it never sits in two
            ' sections; the old section is kept even when it becomes empty, because
            ' removeEmptySeccao defaults to False.
            If question IsNot Nothing Then
                RemovePergunta(question)
            End If

            'Get new seccao or add new seccao on current questionario
            Dim seccaoDestino = Me.Seccoes.FirstOrDefault(Function(x) x.Nome = seccaoPergunta.Nome)
            If seccaoDestino Is Nothing Then seccaoDestino = Me.AddSeccao(seccaoPergunta.Nome, seccaoPergunta.Ordem)
            ' Ordem is overwritten even on an existing section, so the caller's section order
            ' always wins.
            seccaoDestino.Ordem = seccaoPergunta.Ordem
            seccaoDestino.AddPergunta(pergunta, updateOrdem)
            Return True
        End Function


        Public Function SetPergunta(pergunta As QPergunta, updateOrdem As Boolean) As Boolean

            Dim current = GetPergunta(pergunta.ID)
            If current IsNot Nothing Then
                ' The test uses the stored question's Seccao, not the incoming one: if stored q1
                ' says "A" and sits in section "A", it is replaced in place even when the new
                ' object says "B". Only a stored question whose Seccao no longer matches its
                ' containing section falls through to the move.
                Dim found = Seccoes.Any(Function(x) x.Nome = current.Seccao.Trim AndAlso x.Perguntas.Any(Function(z) z.ID = current.ID))
                If found Then
                    ' current is the instance GetPergunta returned, so Contains finds its list by
                    ' reference. Replacing at the same index keeps its position, and updateOrdem
                    ' is ignored on this path.
                    Dim perguntas = Seccoes.First(Function(x) x.Perguntas.Contains(current)).Perguntas
                    perguntas(perguntas.IndexOf(current)) = pergunta
                    Return True
                Else
                    ' The stale copy is dropped along with its section if that section becomes
                    ' empty; the new object is then added to the section its own Seccao names.
                    RemovePergunta(current, True)
                End If
            End If

            AddPergunta(pergunta, updateOrdem)
            Return True
        End Function

        ''' <summary>
        ''' Adds a pergunta to the questionario.
        ''' If the seccao does not exists, it wil be created.
        ''' </summary>
        ''' <param name="pergunta">Pergunta to add</param>
        Public Sub AddPergunta(pergunta As QPergunta, updateOrdem As Boolean)

            ' Both this lookup and AddSeccao trim the name, so " A " and "A" land in the same
            ' section; a new section gets the next free Ordem.
            Dim seccao As QSeccao = Me.GetSeccao(pergunta.Seccao.Trim)
            If seccao Is Nothing Then
                seccao = Me.AddSeccao(pergunta.Seccao)
            End If

            seccao.AddPergunta(pergunta, updateOrdem)

        End Sub

        Public Sub RemovePerguntaById(id As String, Optional removeEmptySeccao As Boolean = False)
            Dim s = Me.Seccoes.FirstOrDefault(Function(x) x.Perguntas.Any(Function(y) y.ID = id))
            If s Is Nothing Then
                Exit Sub
            End If

            ' Only the first section holding the ID is searched, but every question with that ID
            ' inside it is removed.
            s.Perguntas.RemoveAll(Function(x) x.ID = id)

            If removeEmptySeccao Then
                If Not s.Perguntas.Any Then
                    Me.Seccoes.Remove(s)
                End If
            End If
        End Sub

        Public Sub RemovePergunta(p As QPergunta, Optional removeEmptySeccao As Boolean = False)
            Dim s = Me.Seccoes.FirstOrDefault(Function(x) x.Perguntas.Any(Function(y) y.ID = p.ID))
            If s Is Nothing Then
                Exit Sub
            End If

            ' The section is found by ID, but List.Remove removes only an element that Equals p,
            ' so a different object with the same ID may not be removed.
            s.Perguntas.Remove(p)

            If removeEmptySeccao Then
                If Not s.Perguntas.Any Then
                    Me.Seccoes.Remove(s)
                End If
            End If
        End Sub

        Public Function AddSeccao(nome As String, ordem As Integer) As QSeccao
            Dim seccao As New QSeccao
            seccao.Nome = nome.Trim
            ' A fresh GUID is assigned on each call and no duplicate check is made, so two calls
            ' with one name create two sections.
            seccao.ID = Guid.NewGuid.ToString
            seccao.Ordem = ordem
            Me.Seccoes.Add(seccao)

            Return seccao
        End Function


        Public Function AddSeccao(nome As String) As QSeccao
            ' The new section goes after the highest existing Ordem: with orders 1 and 4 it gets
            ' 5, and with no sections it gets 1.
            Dim maxOrder As Integer = 1

            If Me.Seccoes.Any Then
                maxOrder = Me.Seccoes.Max(Function(x) x.Ordem) + 1
            End If

            Return AddSeccao(nome, maxOrder)
        End Function

        Public Function GetSeccaoByID(Id As String) As QSeccao
            Return Me.Seccoes.FirstOrDefault(Function(x) x.ID = Id)
        End Function

        Public Function GetSeccao(nome As String) As QSeccao
            ' The argument is trimmed, but the stored Nome is compared as it is.
            Return Me.Seccoes.FirstOrDefault(Function(x) x.Nome = nome.Trim)
        End Function

        ''' <summary>
        ''' Devolve uma a pergunta com o Id especificado na pesquisa
        ''' </summary>
        ''' <param name="id">Identificador de pesquisa</param>
        ''' <returns>A pergunta encontrada</returns>
        Public Function GetPergunta(id As String) As QPergunta
            For Each s In Me.Seccoes
                For Each p In s.Perguntas
                    If p.ID = id Then
                        Return p
                    End If
                Next
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' Copies each section's Nome into its questions, so Seccao matches the containing section
        ''' again after a rename or move.
        ''' </summary>
        Public Sub UpdateNomeSeccaoPerguntas()
            For Each s In Me.Seccoes
                For Each p In s.Perguntas
                    p.Seccao = s.Nome
                Next
            Next
        End Sub


        Public Function GetPerguntas(idsPerguntas As IEnumerable(Of String)) As List(Of QPergunta)
            Dim listPerguntas As New List(Of QPergunta)

            ' A Nothing or empty id collection returns an empty list without scanning.
            If idsPerguntas Is Nothing OrElse Not idsPerguntas.Any Then
                Return listPerguntas
            End If

            For Each s In Me.Seccoes
                For Each p In s.Perguntas
                    ' Results follow section and question list order, not the order of the ids,
                    ' and a repeated id does not repeat a question.
                    If idsPerguntas.Contains(p.ID) Then
                        listPerguntas.Add(p)
                    End If
                Next
            Next

            Return listPerguntas
        End Function

        ''' <summary>
        ''' Orders by section Ordem, then question Ordem; OrderBy is stable, so ties keep their list
        ''' order.
        ''' </summary>
        Public Function GetPerguntas() As List(Of QPergunta)
            Return (From s In Me.Seccoes.OrderBy(Function(x) x.Ordem)
                        From p In s.Perguntas.OrderBy(Function(x) x.Ordem)
                        Select p).ToList
        End Function


        Public Sub ForeachPergunta(filter As Func(Of QPergunta, Boolean), ac As Action(Of QPergunta))

            For Each s In Me.Seccoes
                For Each p In s.Perguntas
                    If filter(p) Then
                        ac(p)
                    End If
                Next
            Next

        End Sub

        ''' <summary>
        ''' Each section sorts its own questions first; Seccoes is then replaced by a new sorted
        ''' list, so any reference held to the old list does not see the new order.
        ''' </summary>
        Public Sub ReorderSeccoesPerguntas()
            For Each s In Me.Seccoes
                s.Reorder()
            Next
            'ReOrder seccoes:
            Me.Seccoes = (From x In Me.Seccoes
                         Order By x.Ordem
                         Select x).ToList
        End Sub

        Public Function TemPerguntas() As Boolean
            Return (From s In Me.Seccoes
                   From p In s.Perguntas
                   Select p).Any
        End Function


        ''' <summary>
        ''' Depth follows PerguntaDaQualDependoId upward: Nothing gives 0 and a question whose
        ''' parent is not found gives 1, so for q3 → q2 → q1 the result is 3. Excluding the
        ''' question's own ID stops a self-dependency from recursing, and each level rebuilds the
        ''' full question list.
        ''' </summary>
        Public Function Profundidade(p As QPergunta) As Integer
            If p Is Nothing Then Return 0
            Return Profundidade(GetPerguntas.Find(Function(x) x.ID <> p.ID AndAlso x.ID = p.PerguntaDaQualDependoId)) + 1
        End Function


    End Class

    Public Class QUtilizador
        ''' <summary>
        ''' Identificador da ligação
        ''' </summary>
        Property Id As Integer

        ''' <summary>
        ''' Identificador do utilizador
        ''' </summary>
        Property IDUtilizador As Integer

        ''' <summary>
        ''' Nome do utilizador
        ''' </summary>
        Property Nome As String

        ''' <summary>
        ''' Id is not set here and stays 0 until assigned.
        ''' </summary>
        Public Sub New(idUtilizador As Integer, nome As String)
            Me.IDUtilizador = idUtilizador
            Me.Nome = nome
        End Sub
    End Class
End Namespace
