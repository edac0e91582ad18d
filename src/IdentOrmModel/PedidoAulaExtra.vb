' Persistence models for extra-class requests, mapped to the dbo tables H_PedidoAulaExtra and
' H_PedidoAulaExtraServico through ServiceStack OrmLite attributes. A request holds the teacher,
' its dates, a running notes log, a state and soft-delete fields. Its Servico holds the requested
' slot (subject, class, times, shift) but is not a mapped column, so it must be assigned before
' any alert message is built. The service record points back to its request and builds a short
' display label.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Extensions

Namespace LorroTix.IdentOrmModel

<Schema("dbo")>
<[Alias]("H_PedidoAulaExtra")>
Public Class PedidoAulaExtra
    Inherits OrmBase


    Public Property IdProfessor As Integer    'Idprofessor
    Public Property DataDoPedido As DateTime
    Public Property DataProcessamento As Date?
    Public Property Observacoes As String
    ''' <summary>
    ''' New instances start with Estado 2 unless it is set otherwise.
    ''' </summary>
    Public Property Estado As Integer = 2 'default
    Public Property DeletedBy As String
    Public Property DeletedOn As Date?

    ''' <summary>
    ''' Ignore keeps this out of the table mapping, and every Alerta method dereferences it, so a
    ''' Nothing value throws there.
    ''' </summary>
    <Ignore()>
    Public Property Servico As PedidoAulaExtraServico


    Public Sub AdicionaObservacao(texto As String)
        ' Appends one line in the form "yyyy-MM-dd HH:mm:ss - text" using local time. VB's &
        ' treats Nothing as an empty string, so the first note on a fresh request still works.
        Observacoes &= "{0} - {1}".FormatWith(Now.ToString("yyyy-MM-dd HH:mm:ss"), texto) & vbNewLine
    End Sub


    Public Function AlertaPedidoAceite(nomeSala As String) As String
        Dim Texto = "A aula suplementar de {0} para a turma {1}, solicitada para {2:d} das {3:t} às {4:t}, " &
            "foi aceite e encontra-se marcada no horário docente e no da turma." + vbNewLine +
            "Foi-lhe atribuida a seguinte sala: {5}"

        ' DataInicio is passed twice: {2:d} shows its date and {3:t} its start time, while {4:t}
        ' shows the end time from DataFim.
        Return Texto.FormatWith(Me.Servico.DescricaoDisciplina, Me.Servico.DescricaoTurma, Me.Servico.DataInicio, Me.Servico.DataInicio, Me.Servico.DataFim, nomeSala)
    End Function

    Public Function AlertaPedidoRecusado(motivo As String) As String
        Dim Texto = "A aula suplementar de {0} para a turma {1}, solicitada para {2:d} das {3:t} às {4:t}, " &
            "não foi aceite, pelo seguinte motivo: " + vbNewLine +
            "{5}"

        Return Texto.FormatWith(Me.Servico.DescricaoDisciplina, Me.Servico.DescricaoTurma, Me.Servico.DataInicio, Me.Servico.DataInicio, Me.Servico.DataFim, motivo)
    End Function


    Public Function AlertaPedidoCancelado(professor As String) As String
        ' {5} appears first in the text but is filled from the sixth argument, because the index,
        ' not the position, selects the argument.
        Dim Texto = "O(A) professor(a) {5} cancelou o pedido de aula extra de {0} para a turma {1}, solicitada para {2:d} das {3:t} às {4:t}."

        Return Texto.FormatWith(Me.Servico.DescricaoDisciplina, Me.Servico.DescricaoTurma, Me.Servico.DataInicio, Me.Servico.DataInicio, Me.Servico.DataFim, professor)
    End Function

    Public Function AlertaNovoPedidoPorAprovar(professor As String) As String
        Dim Texto = "Foi apresentado um novo pedido de aula suplementar de {0} pelo(a) professor(a) {5} para a turma {1}, solicitada para {2:d} das {3:t} às {4:t}." & vbNewLine & vbNewLine &
            "Para tratar do pedido, aceda a ""Área Gestão > Monitorização > Pedidos de aula"""

        Return Texto.FormatWith(Me.Servico.DescricaoDisciplina, Me.Servico.DescricaoTurma, Me.Servico.DataInicio, Me.Servico.DataInicio, Me.Servico.DataFim, professor)
    End Function

End Class


<Schema("dbo")>
<[Alias]("H_PedidoAulaExtraServico")>
Public Class PedidoAulaExtraServico
    Inherits OrmBase
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Links this slot to its parent request's key.
    ''' </summary>
    Public Property IdPedidoAulaExtra As Integer
    Public Property DataInicio As Date
    Public Property DataFim As Date
    Public Property IDDisciplina As Integer
    Public Property DescricaoDisciplina As String
    Public Property IDTurma As Integer
    Public Property DescricaoTurma As String
    Public Property IDGrupoOpcaoDisciplinar As Integer
    Public Property IDTipoDisciplina As Integer
    Public Property NumeroDeTurno As Integer
    Public Property IDOfertaTurno As Integer



    Public Property Tipo As PedidoReagendamentoDestino.TipoDeServico


    Public Property TurnoView As String



    Public Property IDEvento As Integer 'id da aula extra apresentado


    Public Property CanChange As Boolean
    Public Property Modalidade As Integer
    Public Property IDTempoLetivo As Integer
    Public Property DeletedBy As String
    Public Property DeletedOn As Date?

    Public Function PretyDescrition() As String
        Return PretyDescrition(True)
    End Function

    Public Function PretyDescrition(MostraTurma As Boolean) As String
        Dim num As Integer = -1

        Dim DescTurma As String = ""
        ' The class label is followed by four spaces to separate it from the subject.
        If MostraTurma Then
            DescTurma = Me.DescricaoTurma & "    "


        End If

        Dim DescDisciplina As String = Me.DescricaoDisciplina


        ' The shift is appended when there are several shifts, or when TurnoView is not numeric.
        ' For example, with NumeroDeTurno 1, a TurnoView of "2" adds nothing, but "T1" turns "Mat"
        ' into "Mat T1".
        If Me.NumeroDeTurno > 1 OrElse (Not IsNothing(Me.TurnoView) AndAlso Not Int32.TryParse(Me.TurnoView, num)) Then
            DescDisciplina &= " " & Me.TurnoView
        End If


        Return "{0}{1}".FormatWith(DescTurma, DescDisciplina)
    End Function


End Class

End Namespace
