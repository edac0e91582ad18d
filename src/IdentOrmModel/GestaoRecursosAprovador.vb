' OrmLite row type for dbo.gr_Aprovador that pairs an IdCategoria with an IdUtilizador and an
' Ativo flag; unset Integer properties read as 0.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_Aprovador")>
    Public Class GestaoRecursosAprovador

        Inherits OrmBaseWithStatus

        Public Property IdCategoria As Integer
        Public Property IdUtilizador As Integer
        Public Property Ativo As Boolean

    End Class

End Namespace
