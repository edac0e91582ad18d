' OrmLite row type for dbo.gr_RequisicaoAprovacao recording the IdUtilizador and Data of a
' decision, its Motivo text and the Aprovada result.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_RequisicaoAprovacao")>
    Public Class RequisicaoAprovacao

        Inherits OrmBaseWithStatus

        Public Property IdUtilizador As Integer
        Public Property Data As DateTime
        Public Property Motivo As String
        Public Property Aprovada As Boolean

    End Class

End Namespace
