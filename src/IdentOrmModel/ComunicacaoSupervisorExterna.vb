' Persistent record of a message sent to external recipients, holding its date, a subject of up to
' 1000 characters, the body and a recipient count.
Imports System.ComponentModel.DataAnnotations
Imports i9.Services
Imports i9.Services.Comunicacao
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    Public Class ComunicacaoSupervisorExterna
        Inherits OrmBase


        Property Data As Date
        <StringLength(1000)>
        Property Assunto As String
        Property Mensagem As String
        Property NumDestinatario As Integer

    End Class

End Namespace
