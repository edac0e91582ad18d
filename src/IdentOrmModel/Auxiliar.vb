' ServiceStack OrmLite entity classes mapped to tables in the dbo schema, covering schedule
' messages, enrolment and qualification logs, chat messages, card-request logs and authorisations,
' and per-teacher drafts. Each class extends OrmBaseWithStatus or OrmBaseWithStatusAndDeletedBy,
' and the Alias attributes give the table name where one is present. Only two classes carry
' behaviour beyond properties: one sets a request state and its description together, and the
' other deserialises its key from JSON.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.Text


Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    <[Alias]("H_HorarioMensagemEE")>
    Public Class HorarioMensagemEE
        Inherits OrmBaseWithStatusAndDeletedBy
        Public Property Fk_Disciplina As Integer
        Public Property Fk_OfertaTurno As Integer
        Public Property Fk_Turma As Integer

        Public Property Fk_Aluno As Integer
        Public Property Fk_Matricula As Integer

        ''' <summary>
        ''' The day is a Date, but the start and end times are free strings, so nothing here checks
        ''' their format or that the start comes before the end.
        ''' </summary>
        Public Property Dia As Date
        Public Property HoraInicio As String
        Public Property HoraTermo As String
        Public Property Mensagem As String
        Public Property AplicacaoOrigem As Integer
        Public Property Lida As Boolean

    End Class

    <Schema("dbo")>
    <[Alias]("M_MatriculaLog")>
    Public Class MatriculaLog
        Inherits OrmBaseWithStatus
        Public Property FK_Aluno As Integer
        Public Property FK_Matricula As Integer
        Public Property App As Integer
        ''' <summary>
        ''' StringLength fixes the column size at 1000. String properties without it, such as
        ''' Detalhe, get OrmLite's default string column size.
        ''' </summary>
        <StringLength(1000)>
        Public Property Tipo As String
        Public Property Detalhe As String
        <StringLength(250)>
        Public Property Ip As String
    End Class

    <Schema("dbo")>
    <[Alias]("D_HabilitacoesLog")>
    Public Class HabilitacoesLog
        Inherits OrmBaseWithStatus

        Public Property IdHabilitacao As Integer
        Public Property IdNivel As Integer

        ''' <summary>
        ''' These properties hold serialised JSON as plain text. This class neither produces nor
        ''' parses it.
        ''' </summary>
        Public Property HabilitacaoJSON As String
        Public Property DisciplinasJSON As String

    End Class

    <Schema("dbo")>
    <[Alias]("D_MensagensChat")>
    Public Class MensagensChat
        Inherits OrmBaseWithStatusAndDeletedBy

        <StringLength(320)>
        Public Property Emissor As String
        Public Property TipoEmissor As Integer
        <StringLength(320)>
        Public Property Destinatario As String
        Public Property TipoDestinatario As Integer
        ''' <summary>
        ''' The date is nullable, so a stored message can have no reception date.
        ''' </summary>
        Public Property DataRececao As Date?
        Public Property Mensagem As String
        ''' <summary>
        ''' Each side has its own flag, so one party can hide a message while the row stays for the
        ''' other.
        ''' </summary>
        Public Property ApagadoEmissor As Boolean
        Public Property ApagadoDestinatario As Boolean


    End Class
    ''' <summary>
    ''' Without an Alias, OrmLite names the table after the class itself.
    ''' </summary>
    <Schema("dbo")>
    Public Class MyBrivozaResultLog
        Inherits OrmBaseWithStatus
        <StringLength(250)>
        Public Property IdPedido As String
        Public Property Data As Date
        Public Property AnoLetivo As Integer
        Public Property IdEntidade As Integer
        Public Property TipoEntidade As Integer
        ''' <summary>
        ''' Nullable, unlike in MyBrivozaAutorizacao, so a log row can leave these unset.
        ''' </summary>
        Public Property Bicas As Boolean?
        Public Property Buscas As Boolean?
        <StringLength(20)>
        Public Property NIF As String
        Public Property ResultadoSige As String
        Public Property ErroInovar As String
        <StringLength(50)>
        Public Property MyBrivozaID As String
        Public Property TipoPedido As Integer
        Public Property IdPedidoBrivoza As Integer
        Public Property TipoPedidoBrivoza As Integer
        Public Property EstadoPedido As Integer
        <StringLength(1000)>
        Public Property EstadoPedidoDescricao As String
        Public Property DataEstadoCartao As Date?
        Public Property EstadoCriacaoCartao As Integer
        ''' <summary>
        ''' Unlike the integer card-creation state, the error code is nullable, so an empty value
        ''' can mean no error was recorded.
        ''' </summary>
        Public Property EstadoCriacaoCartaoErro As Integer?
        <StringLength(1000)>
        Public Property EstadoCriacaoCartaoErroDescricao As String
        ''' <summary>
        ''' Ignore excludes these properties from OrmLite reads and writes, so they carry only
        ''' values set in code.
        ''' </summary>
        <Ignore>
        Public Property NomeAluno As String
        <Ignore>
        Public Property Processo As String


        ''' <summary>
        ''' Setting the code and its description in one call keeps the two columns matching.
        ''' </summary>
        Public Sub SetEstadoPedido(estado As Integer, descr As String)
            Me.EstadoPedido = estado
            Me.EstadoPedidoDescricao = descr
        End Sub
    End Class

    <Schema("dbo")>
    Public Class MyBrivozaAutorizacao
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdAluno As Integer
        Public Property AnoLetivo As Integer
        Public Property Bicas As Boolean
        Public Property Buscas As Boolean
        Public Property AceitaTermosCondicoes As Boolean
        Public Property AceitaResponsabilidade As Boolean

    End Class

    <Schema("dbo")>
    <[Alias]("D_Rascunhos")>
    Public Class Rascunhos
        Inherits OrmBaseWithStatus
        Public Property IdProfessor As Integer
        Public Property Chave As String
        Public Property Valor As String

        Public Function GetChaveDTO(Of T)() As T
            ' Chave, not Valor, is deserialised through ServiceStack.Text's FromJson, so Chave
            ' must hold JSON matching T.
            Return Chave.FromJson(Of T)
        End Function


    End Class

End Namespace
