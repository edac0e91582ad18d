' OrmLite row type for dbo.gr_RequisicaoRecurso linking an IdRequisicao to an IdRecurso with a
' Quantidade.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_RequisicaoRecurso")>
    Public Class RequisicaoRecurso

        Inherits OrmBaseWithStatus

        Public Property IdRecurso As Integer
        Public Property IdRequisicao As Integer
        Public Property Quantidade As Integer
        ''' <summary>
        ''' Nullable, so a row with no approval stores NULL rather than 0.
        ''' </summary>
        Public Property IdAprovacao As Integer?

    End Class

End Namespace
