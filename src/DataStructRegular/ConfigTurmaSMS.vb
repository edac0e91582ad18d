Namespace LorroTix.DataStructRegular


Public Class ConfigTurmaSMS

    ''' <summary>
    ''' Utiliza o serviço de sms suportado no site. Exige que esteja configurado além do modulo
    ''' </summary>
    Public Property UsaSMS As Boolean

    ''' <summary>
    ''' Permite que os encarregados possam enviar mensagens para os profesores da turma, utilizando o modulo de comunicaçao
    ''' </summary>
    Public Property EEPodeEnviarMensagensDocentes As Boolean
    ''' <summary>
    ''' Unlike the other flags here, this defaults to True, so meeting requests are allowed unless
    ''' switched off.
    ''' </summary>
    Public Property EEPodeSolicitarReuniaoComDT As Boolean = True

    Public Property LastChanged As Date
    Public Property LastChangedBy As String

End Class
End Namespace
