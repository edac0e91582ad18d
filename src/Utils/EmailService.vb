' Missing from the tree; written from its callers (EFA_201901, EFA_201902, Regular_2012447, Ident_2025014): sends a plain
' text mail through System.Net.Mail.
Namespace LorroTix.Utils
Public Class EmailService

    ''' <summary>Known recipients; each Description is the address.</summary>
    Public Enum EMAILS
        <System.ComponentModel.Description("misarix@vendor.example")> MisaRix
    End Enum

    ''' <summary>Uses the SMTP server and sender of the configuration (system.net/mailSettings/smtp).</summary>
    Public Sub Send(assunto As String, mensagem As String, destinatarios As EMAILS())
        Send(assunto, mensagem, destinatarios.Select(Function(d) d.GetDescription()).ToArray())
    End Sub

    Public Sub Send(assunto As String, mensagem As String, destinatarios As String())
        Using smtp As New System.Net.Mail.SmtpClient()
            smtp.Send(CriaMensagem(assunto, mensagem, destinatarios, Nothing))
        End Using
    End Sub

    ''' <summary>Uses the given server (e.g. a school's Configuracao: Smtp, PortaSMTP, SMTPEnableSSL, LoginSMTP, PasswSMTP).</summary>
    Public Sub Send(assunto As String, mensagem As String, destinatario As String, porta As Integer, ssl As Boolean,
                    login As String, password As String, servidor As String, remetente As String)
        Using smtp As New System.Net.Mail.SmtpClient(servidor, porta)
            smtp.EnableSsl = ssl
            If Not String.IsNullOrEmpty(login) Then smtp.Credentials = New System.Net.NetworkCredential(login, password)
            smtp.Send(CriaMensagem(assunto, mensagem, {destinatario}, remetente))
        End Using
    End Sub

    Private Shared Function CriaMensagem(assunto As String, texto As String, destinatarios As String(), remetente As String) As System.Net.Mail.MailMessage
        Dim mail As New System.Net.Mail.MailMessage() With {.Subject = assunto, .Body = texto}
        If Not String.IsNullOrEmpty(remetente) Then mail.From = New System.Net.Mail.MailAddress(remetente)
        For Each d In destinatarios
            mail.To.Add(d)
        Next
        Return mail
    End Function
End Class
End Namespace
