Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports ServiceStack
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
    ''' <summary>
    ''' [E_EmailAssinatura]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("E_EmailAssinatura")>
    Public Class EmailAssinatura
        Inherits OrmBaseWithStatus
        ''' <summary>
        ''' [IdUtilizador]
        ''' </summary>
        Public Property IdUtilizador As Int32

        ''' <summary>
        ''' [Assinatura]
        ''' </summary>
        <StringLength(500)>
        Public Property Assinatura As String
    End Class

End Namespace
