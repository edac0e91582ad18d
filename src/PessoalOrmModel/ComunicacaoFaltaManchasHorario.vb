' Maps rows of dbo.ComunicacaoFaltaManchasHorario through OrmLite, adding three columns to the
' inherited base.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.PessoalOrmModel
<Schema("dbo")>
<[Alias]("ComunicacaoFaltaManchasHorario")>
Public Class ComunicacaoFaltaManchasHorario
    Inherits OrmBaseWithStatusAndDeletedBy

    Public Property IdComunicacaoFalta As Integer
    ''' <summary>
    ''' Times are plain strings; no format or start-before-end check happens here.
    ''' </summary>
    Public Property HoraInicio As String
    Public Property HoraFim As String

End Class
End Namespace
