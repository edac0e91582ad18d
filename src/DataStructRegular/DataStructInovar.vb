Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports InovarMais.Core.Extensions
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations


Namespace LorroTix.DataStructRegular

    ''' <summary>
    ''' Class settings for lesson summaries and absences. It only holds values and applies none of
    ''' the rules that its property comments describe.
    ''' </summary>
    Public Class ConfigTurmaSumario



        Public Property NumMinutos As Integer
        Public Property SumarioRestritoAoHorario As Boolean
        Public Property CalculaAulasPelosSumarios As Boolean

        Public Property ValidaIpsExternos As Boolean

        Public Property CalcularFaltasCEFPorCurso As Boolean

        ''' <summary>
        ''' Deve restringir ao horario os sumários não leletivos
        ''' </summary>
        Public Property SumarioNaoLectivoRestritoAoHorario As Boolean

        ''' <summary>
        ''' Numero de minutos para fazer sumario de pontualidade
        ''' </summary>
        Public Property NumMinutosFazerSumarioPontualidade As Integer

        ''' <summary>
        ''' A partir de agora os sumarios de pontualidade serão marcados por bloco e nao por tempo lectivo
        ''' </summary>
        Public Property MarcarSumariosPontualidadePorBloco As Boolean

        ''' <summary>
        ''' Numero de minutos para fazer sumario antes do tempo
        ''' </summary>
        Public Property NumMinutosFazerSumarioAntesDoTempo As Integer

        ''' <summary>
        ''' Numero de minutos para fazer sumario
        ''' </summary>
        Public Property NumMinutosFazerSumario As Integer

        ''' <summary>
        ''' Minutos por aula (OBSOLETO)
        ''' </summary>
        Public Property NumMinutosFaltas As Integer

        ''' <summary>
        ''' num. de dias para limite das faltas dadas
        ''' </summary>
        Public Property NumDiasLimiteGestaoFaltasDT As Integer

        ''' <summary>
        ''' Permitir realizar sumários exceptuados das aulas de pontualidade fora do alcance do limite das aulas de pontualidade
        ''' </summary>
        Public Property PermitirRealizacaoSumarioPontualidadeForaDoAlcance As Boolean

        ''' <summary>
        ''' Minutos aproximados de tempo lectivo
        ''' </summary>
        Public Property MinutosTempoLectivo As Integer

        ''' <summary>
        ''' Permitir calcular segundo as saussencias
        ''' </summary>
        Public Property RecuperacaoFaltasContaParaLimites As Boolean = True


        ''' <summary>
        ''' The publication intervals in ListaDataPubSumariosNaoNumerados are meant to apply only
        ''' while this is True. This class does not enforce that link.
        ''' </summary>
        Public Property PermitirSumariosSemNumeracao As Boolean

        ''' <summary>
        ''' Permitir a publicação de um tipo de sumário num intervalo entre datas. Só quando permitir sumários sem numeração está a True
        ''' </summary>
        Public Property ListaDataPubSumariosNaoNumerados As List(Of Intervalo) = New List(Of Intervalo)


        ''' <summary>
        ''' Defaults to False, like every Boolean here except RecuperacaoFaltasContaParaLimites.
        ''' </summary>
        Public Property SumariosAdendas As Boolean

        Public Property PublicarSumariosFuturos As Boolean

        ''' <summary>
        ''' Permitir sumários de tipologias ASSINCRONA sejam marcados como não válidos / atividades perdidas
        ''' </summary>
        Public Property PermitirSinalizacaoAulaAssincrona As Boolean

        ''' <summary>
        ''' Permitir o envio de sms com as faltas do encarregado de educação
        ''' </summary>
        Public Property PermitirEnvioSMSComFaltas As Boolean


        ''' <summary>
        ''' Permitir o envio de email com as faltas do encarregado de educação
        ''' </summary>
        Public Property PermitirEnvioEmailComFaltas As Boolean


        ''' <summary>
        ''' Audit fields. Nothing in this class sets them.
        ''' </summary>
        Public Property LastChanged As Date
        Public Property LastChangedBy As String

        ''' <summary>
        ''' Date range. Nothing checks that Inicio is not after Fim.
        ''' </summary>
        Public Class Intervalo
            Public Property Inicio As Date
            Public Property Fim As Date
        End Class

    End Class

    Public Class ConfigTurmaPrevistas

        Public Property PrevistasBloqueadas As Boolean
        Public Property LastChanged As Date
        Public Property LastChangedBy As String


    End Class

    ''' <summary>
    ''' Evaluation period settings for a class. IdOrganizacao starts at the sentinel, so a new
    ''' instance counts as having no semester organisation.
    ''' </summary>
    Public Class ConfigTurmaAvaliacaoSemestres

        ''' <summary>
        ''' Sentinel for "no semesters". IsOrganizacaoValida rejects it along with 0.
        ''' </summary>
        Public Const ID_ORGANIZACAO_SEM_SEMESTRES As Integer = -999999

        Public Property IdOrganizacao As Integer = ID_ORGANIZACAO_SEM_SEMESTRES
        ''' <summary>
        ''' Periodos may be Nothing. SetAndGetAtivo then returns Nothing and changes nothing.
        ''' </summary>
        Public Property Periodos As List(Of IdentOrmModel.OrganizacaoPeriodo)
        Public Property ConfigExtra As List(Of ConfigComplementarPeriodos)
        Public Property UsaProposta As Boolean

        ''' <summary>
        ''' Define e retorna o periodo ativo a partir do idPeriodo passado por parametro.
        ''' </summary>
        ''' <param name="idPeriodoAtivo"></param>
        Public Function SetAndGetAtivo(ByVal idPeriodoAtivo As Integer) As IdentOrmModel.OrganizacaoPeriodo
            If Periodos Is Nothing Then
                Return Nothing
            End If
            ' Every flag is cleared first, so at most one period is active afterwards. An unknown
            ' id leaves all periods inactive and returns Nothing.
            Periodos.ForEach(Sub(x)
                                 x.Ativo = False
                             End Sub)
            ' Find takes the first match, so with duplicate ids only the first one is activated.
            Dim tRes = Periodos.Find(Function(x) x.Id = idPeriodoAtivo)
            If tRes IsNot Nothing Then
                tRes.Ativo = True
            End If
            Return tRes
        End Function

        Public Function IsOrganizacaoValida() As Boolean
            ' 0 is the Integer default, so an id that was never set is also treated as invalid.
            Return IdOrganizacao <> 0 AndAlso IdOrganizacao <> ID_ORGANIZACAO_SEM_SEMESTRES
        End Function

        Public Property LastChanged As Date
        Public Property LastChangedBy As String

        ''' <summary>
        ''' Adiciona ao config extra um novo objeto caso ainda nao exista para esse idPeriodo
        ''' </summary>
        Public Function AddToConfigExtraIfNotExists(ByVal idMomento As Integer) As ConfigComplementarPeriodos
            ' The list is created on demand. Callers can use this even when ConfigExtra was never
            ' assigned.
            If ConfigExtra Is Nothing Then
                ConfigExtra = New List(Of ConfigComplementarPeriodos)
            End If
            ' Verificamos se existe configuracao extra
            Dim cexr = ConfigExtra.Find(Function(x) x.IdPeriodo = idMomento)
            ' An existing entry is returned unchanged, so repeated calls for the same id add only
            ' one entry.
            If cexr IsNot Nothing Then
                Return cexr
            End If
            cexr = New ConfigComplementarPeriodos With {.IdPeriodo = idMomento}
            ConfigExtra.Add(cexr)
            Return cexr
        End Function

        Public Class ConfigComplementarPeriodos
            Public Property IdPeriodo As Integer
            Public Property Bloquear As Boolean
            Public Property BloquearSinteses As Boolean
            Public Property Publicar As Boolean
            Public Property PublicarSinteses As Boolean
            ''' <summary>
            ''' Nothing means no date has been set.
            ''' </summary>
            Public Property BloquearPropostasData As Date?

        End Class

    End Class

    Public Class ConfigTurmaPlano
        Public Property IdPlano As Integer
        Public Property LastChanged As Date
        Public Property LastChangedBy As String

    End Class

End Namespace
