' Maps a row of table H_PedidoReagendamento in schema dbo for OrmLite. The row is a teacher's
' request to move lessons from source slots (Origem) to destination slots (Destino). Both slot
' lists carry Ignore, so they are not stored with the row and must be filled before calling any
' method that reads them. The date-range, exchange and description methods all read these lists,
' while AdicionaObservacao appends timestamped lines to Observacoes.
Imports System.ComponentModel
Imports InovarMais.Core.Extensions
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
    
    <Schema("dbo")>
    <[Alias]("H_PedidoReagendamento")>
    Public Class PedidoReagendamento
        Inherits OrmBase
        Public Property IdProfessor As Integer

        Public Property DataDoPedido As Date

        Public Property DataProcessamento As Date?

        public sub new()
            ' A new request starts at Estado 0, the same value as EsperaFeedBack in
            ' ProgressoPedidoAulas.
            Estado = 0
        End Sub

        Public Property Estado As Integer

        Public Property Observacoes As String

        Public Property ModalidadeDeEnsino As Integer
        
        Public Property DeletedBy As String
        
        Public Property DeletedOn As Date?

        Public Function OrigemInicio() As Date
            ' Gives the earliest start over all origin slots; Min over Date values throws on an
            ' empty list.
            Return Origem.Select(Function(x) x.DataInicio).Min()
        End Function

        Public Function DestinoInicio() As Date
            Return Destino.Select(Function(x) x.DataInicio).Min()
        End Function


        Public Function OrigemFim() As Date
            ' Gives the latest end over origin slots, so the range spans first to last slot even
            ' when there are gaps between them.
            Return Origem.Select(Function(x) x.DataFim).Max()
        End Function

        Public Function DestinoFim() As Date
            Return Destino.Select(Function(x) x.DataFim).Max()
        End Function


        ''' <summary>
        ''' Not persisted; load it separately, since every method here except AdicionaObservacao
        ''' reads it.
        ''' </summary>
        <Ignore>
        Public Property Origem As List(Of PedidoReagendamentoOrigem)

        <Ignore>
        Public Property Destino As List(Of PedidoReagendamentoDestino)

        Public Function E_Permuta() As Boolean
            ' Any destination slot with a non-zero teacher id marks the request as an exchange.
            Return Destino.Any(Function(x) x.IdProfessor <> 0)
        End Function


        Public Function E_PermutaPropria() As Boolean


            ' True only when the requesting teacher's id appears in at least one origin slot and
            ' at least one destination slot.
            Return Origem.Any(Function(x) x.IdProfessor = IdProfessor) AndAlso Destino.Any(Function(x) x.IdProfessor = IdProfessor)
           
        End Function

        Public Enum ProgressoPedidoAulas As Integer
            <Description("Espera confirmação")>
            EsperaFeedBack = 0
            <Description("Recusado pelo destinatário")>
            FeedBackNegativo = 1
            ''' <summary>
            ''' Unlike the other values, this one has no Description attribute.
            ''' </summary>
            Pendente = 2
            <Description("Autorizado")>
            Autorizada = 3
            <Description("Recusado")>
            Recusada = 4

        End Enum

        Public Sub AdicionaObservacao(texto As String)
            ' A Nothing Observacoes concatenates as empty, so the first call yields "yyyy-MM-dd
            ' HH:mm:ss - texto" plus a newline, and later calls append.
            Observacoes = Observacoes & "{0} - {1}".FormatWith(Now.ToString("yyyy-MM-dd HH:mm:ss"), texto) & Environment.NewLine
        End Sub

        Public Function PretyDescritionOrigem() As String
            ' Defaults to showing the class and using the short activity description.
            Return PretyDescritionOrigem(True, False)
        End Function

        Public Function PretyDescritionOrigem(MostraTurma As Boolean, DisciplinaPorExtenso As Boolean) As String
            Dim MessagemAtivdade As String = ""
            Dim MessagemDisciplina As String = ""
            Dim MessagemAula As String = ""


            ' A slot counts as a class only with a positive IdTurma and a description other than "
            ' - "; if none qualifies, the result is "Livre" plus the room.
            If Origem.Any(Function(x) x.IdTurma > 0 AndAlso x.DescricaoTurma <> " - ") Then

                MessagemDisciplina = String.Join(" / ", Origem.Select(Function(x) If(DisciplinaPorExtenso, x.DisciplinaExtenso, x.DescricaoAtividade)).Distinct())

                If MostraTurma Then

                    ' Class "10A" with shift 2 becomes "10A T2"; Distinct merges repeats across
                    ' slots.
                    MessagemAtivdade = String.Join(" / ", Origem.Select(Function(x) x.DescricaoTurma & If(x.TemTurno, " T" & x.NumeroDeTurno.ToString, "")).Distinct())
                Else
                    ' With the class hidden, the shift suffix moves onto the discipline text and
                    ' replaces the value set above.
                    MessagemDisciplina = String.Join(" / ", Origem.Select(Function(x) If(DisciplinaPorExtenso, x.DisciplinaExtenso, x.DescricaoAtividade) & If(x.TemTurno, " T" & x.NumeroDeTurno.ToString, "")).Distinct())
                End If

            Else
                MessagemAtivdade = "Livre"

            End If

            ' The room comes from the first slot only, and First throws on an empty list; empty
            ' parts are then dropped so no stray " - " separators appear.
            Dim Detalhes As List(Of String) = New String() {MessagemDisciplina, MessagemAtivdade, Origem.First.Sala}.ToList()
            Detalhes.RemoveAll(Function(x) String.IsNullOrEmpty(x))
            Return String.Join(" - ", Detalhes)
        End Function

        Public Function PretyDescritionDestino() As String
            Return PretyDescritionDestino(True, False)
        End Function

        Public Function PretyDescritionDestino(MostraTurma As Boolean, DisciplinaPorExtenso As Boolean) As String
            Dim MessagemAtivdade As String = ""
            Dim MessagemDisciplina As String = ""
            Dim MessagemAula As String = ""


            ' Applies the same rules as the origin description to the destination slots.
            If Destino.Any(Function(x) x.IdTurma > 0 AndAlso x.DescricaoTurma <> " - ") Then

                MessagemDisciplina = String.Join(" / ", Destino.Select(Function(x) If(DisciplinaPorExtenso, x.DisciplinaExtenso, x.DescricaoAtividade)).Distinct())

                If MostraTurma Then

                    MessagemAtivdade = String.Join(" / ", Destino.Select(Function(x) x.DescricaoTurma & If(x.TemTurno, " T" & x.NumeroDeTurno.ToString, "")).Distinct())
                Else
                    MessagemDisciplina = String.Join(" / ", Destino.Select(Function(x) If(DisciplinaPorExtenso, x.DisciplinaExtenso, x.DescricaoAtividade) & If(x.TemTurno, " T" & x.NumeroDeTurno.ToString, "")).Distinct())
                End If

            Else
                MessagemAtivdade = "Livre"

            End If

            Dim Detalhes As List(Of String) = New String() {MessagemDisciplina, MessagemAtivdade, Destino.First.Sala}.ToList()
            Detalhes.RemoveAll(Function(x) String.IsNullOrEmpty(x))
            Return String.Join(" - ", Detalhes)
        End Function

        Public Function PedidoETrocaDeTurnos() As Boolean
            ' Except is a set difference, so the destination may hold extra classes. The result is
            ' true when every origin class is among them, all slots on both sides have shifts, and
            ' at least one shift number is shared; origin class 5 T1 against destination class 5
            ' T1 and T2 returns true.
            If (Origem.Select(Function(x) x.IdTurma).Except(Destino.Select(Function(x) x.IdTurma))).Count = 0 AndAlso Origem.All(Function(x) x.TemTurno) AndAlso Destino.All(Function(x) x.TemTurno) AndAlso (Origem.Select(Function(x) x.NumeroDeTurno).Intersect(Destino.Select(Function(x) x.NumeroDeTurno))).Count > 0 Then
                Return True
            End If
            Return False
        End Function
    End Class
End Namespace
